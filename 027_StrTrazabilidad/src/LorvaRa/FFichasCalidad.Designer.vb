Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FFichasCalidad
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_FichaNueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FichaEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FichaBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Conceptos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.LVLin = New System.Windows.Forms.ListView()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_LineaNueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_LineaEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_LineaBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 0)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.LV)
        Me.SplitC.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.LVLin)
        Me.SplitC.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitC.Size = New System.Drawing.Size(745, 538)
        Me.SplitC.SplitterDistance = 260
        Me.SplitC.TabIndex = 1
        '
        'LV
        '
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.Location = New System.Drawing.Point(0, 25)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(745, 235)
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.ToolStripSeparator3, Me.TSB_FichaNueva, Me.TSB_FichaEditar, Me.TSB_FichaBorrar, Me.ToolStripSeparator1, Me.TSB_Conceptos, Me.ToolStripSeparator4, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(745, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(112, 22)
        Me.TSB_RehacerLista.Text = "(F5) RehacerLista"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_FichaNueva
        '
        Me.TSB_FichaNueva.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_FichaNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FichaNueva.Name = "TSB_FichaNueva"
        Me.TSB_FichaNueva.Size = New System.Drawing.Size(58, 22)
        Me.TSB_FichaNueva.Text = "Nuevo"
        '
        'TSB_FichaEditar
        '
        Me.TSB_FichaEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_FichaEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FichaEditar.Name = "TSB_FichaEditar"
        Me.TSB_FichaEditar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_FichaEditar.Text = "Editar"
        '
        'TSB_FichaBorrar
        '
        Me.TSB_FichaBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_FichaBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FichaBorrar.Name = "TSB_FichaBorrar"
        Me.TSB_FichaBorrar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_FichaBorrar.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Conceptos
        '
        Me.TSB_Conceptos.Image = My.Resources.Imagenes.EditInformationHS
        Me.TSB_Conceptos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Conceptos.Name = "TSB_Conceptos"
        Me.TSB_Conceptos.Size = New System.Drawing.Size(161, 22)
        Me.TSB_Conceptos.Text = "Definir conceptos de calidad"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(99, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'LVLin
        '
        Me.LVLin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVLin.FullRowSelect = True
        Me.LVLin.GridLines = True
        Me.LVLin.Location = New System.Drawing.Point(0, 25)
        Me.LVLin.Name = "LVLin"
        Me.LVLin.Size = New System.Drawing.Size(745, 249)
        Me.LVLin.TabIndex = 4
        Me.LVLin.UseCompatibleStateImageBehavior = False
        Me.LVLin.View = System.Windows.Forms.View.Details
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_LineaNueva, Me.TSB_LineaEditar, Me.TSB_LineaBorrar, Me.ToolStripSeparator2})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(745, 25)
        Me.ToolStrip2.TabIndex = 3
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSB_LineaNueva
        '
        Me.TSB_LineaNueva.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_LineaNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LineaNueva.Name = "TSB_LineaNueva"
        Me.TSB_LineaNueva.Size = New System.Drawing.Size(58, 22)
        Me.TSB_LineaNueva.Text = "Nuevo"
        '
        'TSB_LineaEditar
        '
        Me.TSB_LineaEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_LineaEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LineaEditar.Name = "TSB_LineaEditar"
        Me.TSB_LineaEditar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_LineaEditar.Text = "Editar"
        '
        'TSB_LineaBorrar
        '
        Me.TSB_LineaBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_LineaBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LineaBorrar.Name = "TSB_LineaBorrar"
        Me.TSB_LineaBorrar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_LineaBorrar.Text = "Borrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'FFichasCalidad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 538)
        Me.Controls.Add(Me.SplitC)
        Me.KeyPreview = True
        Me.Name = "FFichasCalidad"
        Me.Text = "Fichas de Calidad"
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel1.PerformLayout()
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.Panel2.PerformLayout()
        Me.SplitC.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_FichaNueva As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_FichaEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_FichaBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_LineaNueva As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_LineaEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_LineaBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LVLin As System.Windows.Forms.ListView
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Conceptos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
