Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatVLiquidacionEvdebex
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
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LV = New System.Windows.Forms.ListView()
        Me.TS_TipoClasificacion = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.CoTipoFra = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LTipoNombre = New System.Windows.Forms.Label()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabClasificacion = New System.Windows.Forms.TabPage()
        Me.LVDetalle = New System.Windows.Forms.ListView()
        Me.TS_Clasificacion = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerListaDetalle = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CopiarListaDetalle = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ImprimirListaDetalle = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_DetalleNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DetalleEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DetalleBorrar = New System.Windows.Forms.ToolStripButton()
        Me.TS1.SuspendLayout
        Me.TabC.SuspendLayout
        Me.TabPage1.SuspendLayout
        Me.TS_TipoClasificacion.SuspendLayout
        Me.TabPage2.SuspendLayout
        Me.TabControl1.SuspendLayout
        Me.TabClasificacion.SuspendLayout
        Me.TS_Clasificacion.SuspendLayout
        Me.SuspendLayout
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(761, 25)
        Me.TS1.TabIndex = 5
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(132, 22)
        Me.ToolStripLabel1.Text = "Tipos de liquidación"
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
        Me.TSB_Cerrar.Size = New System.Drawing.Size(99, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Location = New System.Drawing.Point(3, 28)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(758, 436)
        Me.TabC.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LV)
        Me.TabPage1.Controls.Add(Me.TS_TipoClasificacion)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(750, 410)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tipos de liquidación"
        Me.TabPage1.UseVisualStyleBackColor = true
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = true
        Me.LV.GridLines = true
        Me.LV.HideSelection = false
        Me.LV.Location = New System.Drawing.Point(3, 28)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(744, 379)
        Me.LV.TabIndex = 51
        Me.LV.UseCompatibleStateImageBehavior = false
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'TS_TipoClasificacion
        '
        Me.TS_TipoClasificacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar})
        Me.TS_TipoClasificacion.Location = New System.Drawing.Point(3, 3)
        Me.TS_TipoClasificacion.Name = "TS_TipoClasificacion"
        Me.TS_TipoClasificacion.Size = New System.Drawing.Size(744, 25)
        Me.TS_TipoClasificacion.TabIndex = 9
        Me.TS_TipoClasificacion.Text = "ToolStrip1"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(112, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar listado"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir listado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Nuevo.Text = "&Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_Editar.Text = "&Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Borrar.Text = "Borrar"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CoTipoFra)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.LTipoNombre)
        Me.TabPage2.Controls.Add(Me.BTipo)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.TTipo)
        Me.TabPage2.Controls.Add(Me.TabControl1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(750, 410)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Detalle"
        Me.TabPage2.UseVisualStyleBackColor = true
        '
        'CoTipoFra
        '
        Me.CoTipoFra.FormattingEnabled = true
        Me.CoTipoFra.Location = New System.Drawing.Point(514, 12)
        Me.CoTipoFra.Name = "CoTipoFra"
        Me.CoTipoFra.Size = New System.Drawing.Size(121, 21)
        Me.CoTipoFra.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(429, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Tipo de factura"
        '
        'LTipoNombre
        '
        Me.LTipoNombre.AutoSize = true
        Me.LTipoNombre.Location = New System.Drawing.Point(178, 15)
        Me.LTipoNombre.Name = "LTipoNombre"
        Me.LTipoNombre.Size = New System.Drawing.Size(16, 13)
        Me.LTipoNombre.TabIndex = 4
        Me.LTipoNombre.Text = "..."
        '
        'BTipo
        '
        Me.BTipo.Location = New System.Drawing.Point(136, 12)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.Size = New System.Drawing.Size(36, 20)
        Me.BTipo.TabIndex = 3
        Me.BTipo.Text = "..."
        Me.BTipo.UseVisualStyleBackColor = true
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Tipo"
        '
        'TTipo
        '
        Me.TTipo.Location = New System.Drawing.Point(50, 12)
        Me.TTipo.Name = "TTipo"
        Me.TTipo.Size = New System.Drawing.Size(86, 20)
        Me.TTipo.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top  _
            Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabClasificacion)
        Me.TabControl1.Location = New System.Drawing.Point(6, 38)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(736, 366)
        Me.TabControl1.TabIndex = 0
        '
        'TabClasificacion
        '
        Me.TabClasificacion.Controls.Add(Me.LVDetalle)
        Me.TabClasificacion.Controls.Add(Me.TS_Clasificacion)
        Me.TabClasificacion.Location = New System.Drawing.Point(4, 22)
        Me.TabClasificacion.Name = "TabClasificacion"
        Me.TabClasificacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabClasificacion.Size = New System.Drawing.Size(728, 340)
        Me.TabClasificacion.TabIndex = 0
        Me.TabClasificacion.Text = "Definición de elementos de la liquidación"
        Me.TabClasificacion.UseVisualStyleBackColor = true
        '
        'LVDetalle
        '
        Me.LVDetalle.BackColor = System.Drawing.SystemColors.Window
        Me.LVDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVDetalle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVDetalle.FullRowSelect = true
        Me.LVDetalle.GridLines = true
        Me.LVDetalle.HideSelection = false
        Me.LVDetalle.Location = New System.Drawing.Point(3, 28)
        Me.LVDetalle.Name = "LVDetalle"
        Me.LVDetalle.Size = New System.Drawing.Size(722, 309)
        Me.LVDetalle.TabIndex = 52
        Me.LVDetalle.UseCompatibleStateImageBehavior = false
        Me.LVDetalle.View = System.Windows.Forms.View.Details
        '
        'TS_Clasificacion
        '
        Me.TS_Clasificacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerListaDetalle, Me.TSB_CopiarListaDetalle, Me.TSB_ImprimirListaDetalle, Me.ToolStripSeparator1, Me.TSB_DetalleNuevo, Me.TSB_DetalleEditar, Me.TSB_DetalleBorrar})
        Me.TS_Clasificacion.Location = New System.Drawing.Point(3, 3)
        Me.TS_Clasificacion.Name = "TS_Clasificacion"
        Me.TS_Clasificacion.Size = New System.Drawing.Size(722, 25)
        Me.TS_Clasificacion.TabIndex = 10
        Me.TS_Clasificacion.Text = "ToolStrip2"
        '
        'TSB_RehacerListaDetalle
        '
        Me.TSB_RehacerListaDetalle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_RehacerListaDetalle.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerListaDetalle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerListaDetalle.Name = "TSB_RehacerListaDetalle"
        Me.TSB_RehacerListaDetalle.Size = New System.Drawing.Size(112, 22)
        Me.TSB_RehacerListaDetalle.Text = "(F5) Rehacer lista"
        '
        'TSB_CopiarListaDetalle
        '
        Me.TSB_CopiarListaDetalle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CopiarListaDetalle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_CopiarListaDetalle.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_CopiarListaDetalle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CopiarListaDetalle.Name = "TSB_CopiarListaDetalle"
        Me.TSB_CopiarListaDetalle.Size = New System.Drawing.Size(23, 22)
        Me.TSB_CopiarListaDetalle.Text = "Copiar listado"
        '
        'TSB_ImprimirListaDetalle
        '
        Me.TSB_ImprimirListaDetalle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ImprimirListaDetalle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_ImprimirListaDetalle.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_ImprimirListaDetalle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirListaDetalle.Name = "TSB_ImprimirListaDetalle"
        Me.TSB_ImprimirListaDetalle.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ImprimirListaDetalle.Text = "Imprimir listado"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_DetalleNuevo
        '
        Me.TSB_DetalleNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_DetalleNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_DetalleNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleNuevo.Name = "TSB_DetalleNuevo"
        Me.TSB_DetalleNuevo.Size = New System.Drawing.Size(58, 22)
        Me.TSB_DetalleNuevo.Text = "&Nuevo"
        '
        'TSB_DetalleEditar
        '
        Me.TSB_DetalleEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_DetalleEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_DetalleEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleEditar.Name = "TSB_DetalleEditar"
        Me.TSB_DetalleEditar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_DetalleEditar.Text = "&Editar"
        '
        'TSB_DetalleBorrar
        '
        Me.TSB_DetalleBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_DetalleBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_DetalleBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleBorrar.Name = "TSB_DetalleBorrar"
        Me.TSB_DetalleBorrar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_DetalleBorrar.Text = "Borrar"
        '
        'FMatVLiquidacionEvdebex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(761, 466)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.TS1)
        Me.KeyPreview = true
        Me.Name = "FMatVLiquidacionEvdebex"
        Me.Text = "Definición de tipos de liquidación"
        Me.TS1.ResumeLayout(false)
        Me.TS1.PerformLayout
        Me.TabC.ResumeLayout(false)
        Me.TabPage1.ResumeLayout(false)
        Me.TabPage1.PerformLayout
        Me.TS_TipoClasificacion.ResumeLayout(false)
        Me.TS_TipoClasificacion.PerformLayout
        Me.TabPage2.ResumeLayout(false)
        Me.TabPage2.PerformLayout
        Me.TabControl1.ResumeLayout(false)
        Me.TabClasificacion.ResumeLayout(false)
        Me.TabClasificacion.PerformLayout
        Me.TS_Clasificacion.ResumeLayout(false)
        Me.TS_Clasificacion.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents TS_TipoClasificacion As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LTipoNombre As System.Windows.Forms.Label
    Friend WithEvents BTipo As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TTipo As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabClasificacion As System.Windows.Forms.TabPage
    Public WithEvents LVDetalle As System.Windows.Forms.ListView
    Friend WithEvents TS_Clasificacion As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerListaDetalle As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_CopiarListaDetalle As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ImprimirListaDetalle As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_DetalleNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_DetalleEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_DetalleBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CoTipoFra As System.Windows.Forms.ComboBox
End Class
End Namespace
