Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FArtRangosPeso
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.BRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.BArticulosCopiar = New System.Windows.Forms.ToolStripButton()
        Me.BArticulosImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSS_Edicion = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabRangos = New System.Windows.Forms.TabPage()
        Me.StrGrRangos = New StrControles.StrGrid()
        Me.TabTabla = New System.Windows.Forms.TabPage()
        Me.StrGrLineas = New StrControles.StrGrid()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.GrFiltroLineas = New System.Windows.Forms.GroupBox()
        Me.BTipoRango = New System.Windows.Forms.Button()
        Me.TRango = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip2.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabRangos.SuspendLayout()
        Me.TabTabla.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.GrFiltroLineas.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BRehacerLista, Me.BArticulosCopiar, Me.BArticulosImprimir, Me.ToolStripSeparator18, Me.TSB_Grabar, Me.TSB_Cancelar, Me.TSS_Edicion, Me.TSB_Cerrar})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(720, 25)
        Me.ToolStrip2.TabIndex = 27
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'BRehacerLista
        '
        Me.BRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.BRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.Size = New System.Drawing.Size(112, 22)
        Me.BRehacerLista.Text = "(F5) Rehacer lista"
        '
        'BArticulosCopiar
        '
        Me.BArticulosCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BArticulosCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.BArticulosCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosCopiar.Name = "BArticulosCopiar"
        Me.BArticulosCopiar.Size = New System.Drawing.Size(23, 22)
        Me.BArticulosCopiar.Text = "Copiar listado completo"
        '
        'BArticulosImprimir
        '
        Me.BArticulosImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BArticulosImprimir.Image = My.Resources.Imagenes.PrintHS
        Me.BArticulosImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosImprimir.Name = "BArticulosImprimir"
        Me.BArticulosImprimir.Size = New System.Drawing.Size(23, 22)
        Me.BArticulosImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Imagenes.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(83, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'TSS_Edicion
        '
        Me.TSS_Edicion.Name = "TSS_Edicion"
        Me.TSS_Edicion.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 440)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(720, 22)
        Me.StatusStrip1.TabIndex = 29
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabRangos)
        Me.TabC.Controls.Add(Me.TabTabla)
        Me.TabC.Location = New System.Drawing.Point(9, 28)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(703, 409)
        Me.TabC.TabIndex = 30
        '
        'TabRangos
        '
        Me.TabRangos.Controls.Add(Me.StrGrRangos)
        Me.TabRangos.Location = New System.Drawing.Point(4, 22)
        Me.TabRangos.Name = "TabRangos"
        Me.TabRangos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRangos.Size = New System.Drawing.Size(695, 383)
        Me.TabRangos.TabIndex = 0
        Me.TabRangos.Text = "Rangos"
        Me.TabRangos.UseVisualStyleBackColor = True
        '
        'StrGrRangos
        '
        Me.StrGrRangos.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrRangos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.StrGrRangos.Location = New System.Drawing.Point(6, 6)
        Me.StrGrRangos.MostrarPanelInferior = False
        Me.StrGrRangos.MostrarPanelSuperior = False
        Me.StrGrRangos.Name = "StrGrRangos"
        Me.StrGrRangos.PieActualizacionAutomatica = False
        Me.StrGrRangos.Size = New System.Drawing.Size(683, 371)
        Me.StrGrRangos.TabIndex = 0
        '
        'TabTabla
        '
        Me.TabTabla.Controls.Add(Me.StrGrLineas)
        Me.TabTabla.Controls.Add(Me.PanelTop)
        Me.TabTabla.Location = New System.Drawing.Point(4, 22)
        Me.TabTabla.Name = "TabTabla"
        Me.TabTabla.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTabla.Size = New System.Drawing.Size(695, 383)
        Me.TabTabla.TabIndex = 1
        Me.TabTabla.Text = "Tabla de pesos"
        Me.TabTabla.UseVisualStyleBackColor = True
        '
        'StrGrLineas
        '
        Me.StrGrLineas.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrLineas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.StrGrLineas.Location = New System.Drawing.Point(6, 81)
        Me.StrGrLineas.MostrarPanelInferior = False
        Me.StrGrLineas.MostrarPanelSuperior = False
        Me.StrGrLineas.Name = "StrGrLineas"
        Me.StrGrLineas.PieActualizacionAutomatica = False
        Me.StrGrLineas.Size = New System.Drawing.Size(683, 296)
        Me.StrGrLineas.TabIndex = 33
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GrFiltroLineas)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 3)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(689, 72)
        Me.PanelTop.TabIndex = 32
        '
        'GrFiltroLineas
        '
        Me.GrFiltroLineas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrFiltroLineas.Controls.Add(Me.BTipoRango)
        Me.GrFiltroLineas.Controls.Add(Me.TRango)
        Me.GrFiltroLineas.Controls.Add(Me.Label1)
        Me.GrFiltroLineas.Location = New System.Drawing.Point(3, 0)
        Me.GrFiltroLineas.Name = "GrFiltroLineas"
        Me.GrFiltroLineas.Size = New System.Drawing.Size(683, 69)
        Me.GrFiltroLineas.TabIndex = 31
        Me.GrFiltroLineas.TabStop = False
        Me.GrFiltroLineas.Text = "Filtro"
        '
        'BTipoRango
        '
        Me.BTipoRango.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoRango.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoRango.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTipoRango.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoRango.Location = New System.Drawing.Point(240, 21)
        Me.BTipoRango.Name = "BTipoRango"
        Me.BTipoRango.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoRango.Size = New System.Drawing.Size(33, 21)
        Me.BTipoRango.TabIndex = 32
        Me.BTipoRango.TabStop = False
        Me.BTipoRango.Text = "..."
        Me.BTipoRango.UseVisualStyleBackColor = False
        '
        'TRango
        '
        Me.TRango.Location = New System.Drawing.Point(140, 22)
        Me.TRango.Name = "TRango"
        Me.TRango.Size = New System.Drawing.Size(100, 20)
        Me.TRango.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Tipo de rango de peso"
        '
        'FArtRangosPeso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 462)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.KeyPreview = True
        Me.Name = "FArtRangosPeso"
        Me.Text = "Definición de rangos de peso"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabRangos.ResumeLayout(False)
        Me.TabTabla.ResumeLayout(False)
        Me.PanelTop.ResumeLayout(False)
        Me.GrFiltroLineas.ResumeLayout(False)
        Me.GrFiltroLineas.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents BRehacerLista As ToolStripButton
    Friend WithEvents BArticulosCopiar As ToolStripButton
    Friend WithEvents BArticulosImprimir As ToolStripButton
    Friend WithEvents ToolStripSeparator18 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents TabC As TabControl
    Friend WithEvents TabRangos As TabPage
    Friend WithEvents TabTabla As TabPage
    Friend WithEvents PanelTop As Panel
    Friend WithEvents GrFiltroLineas As GroupBox
    Public WithEvents BTipoRango As Button
    Friend WithEvents TRango As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents StrGrRangos As StrControles.StrGrid
    Friend WithEvents TSB_Grabar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents TSS_Edicion As ToolStripSeparator
    Friend WithEvents StrGrLineas As StrControles.StrGrid
End Class
End Namespace
