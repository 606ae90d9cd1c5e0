Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCalidadConceptos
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
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.ChSoloIndicados = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TValNoValidos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TValValidos = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CoTipoDatos = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TDescripcion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TConcepto = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TValorDefecto = New System.Windows.Forms.TextBox()
        Me.LValorDefecto = New System.Windows.Forms.Label()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitC.Location = New System.Drawing.Point(0, 0)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.LV)
        Me.SplitC.Panel1.Controls.Add(Me.TS1)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GrDatos)
        Me.SplitC.Panel2.Controls.Add(Me.TS2)
        Me.SplitC.Size = New System.Drawing.Size(771, 519)
        Me.SplitC.SplitterDistance = 242
        Me.SplitC.TabIndex = 0
        '
        'LV
        '
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.Location = New System.Drawing.Point(0, 25)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(771, 217)
        Me.LV.TabIndex = 4
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.ToolStripSeparator3, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator1, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(771, 25)
        Me.TS1.TabIndex = 3
        Me.TS1.Text = "ToolStrip1"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) RehacerLista"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Nuevo.Text = "&Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "&Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Borrar.Text = "&Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(104, 22)
        Me.TSB_Cerrar.Text = "&Cerrar pantalla"
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.TValorDefecto)
        Me.GrDatos.Controls.Add(Me.LValorDefecto)
        Me.GrDatos.Controls.Add(Me.ChSoloIndicados)
        Me.GrDatos.Controls.Add(Me.Label6)
        Me.GrDatos.Controls.Add(Me.TValNoValidos)
        Me.GrDatos.Controls.Add(Me.Label5)
        Me.GrDatos.Controls.Add(Me.TValValidos)
        Me.GrDatos.Controls.Add(Me.Label4)
        Me.GrDatos.Controls.Add(Me.CoTipoDatos)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.TDescripcion)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.TConcepto)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Location = New System.Drawing.Point(3, 28)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(765, 242)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        '
        'ChSoloIndicados
        '
        Me.ChSoloIndicados.AutoSize = True
        Me.ChSoloIndicados.Location = New System.Drawing.Point(255, 201)
        Me.ChSoloIndicados.Name = "ChSoloIndicados"
        Me.ChSoloIndicados.Size = New System.Drawing.Size(183, 17)
        Me.ChSoloIndicados.TabIndex = 13
        Me.ChSoloIndicados.Text = "Permitir sólo los valores indicados"
        Me.ChSoloIndicados.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(252, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "(Separar los valores con punto y coma ; )"
        '
        'TValNoValidos
        '
        Me.TValNoValidos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TValNoValidos.Location = New System.Drawing.Point(255, 112)
        Me.TValNoValidos.Name = "TValNoValidos"
        Me.TValNoValidos.Size = New System.Drawing.Size(504, 20)
        Me.TValNoValidos.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(58, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(191, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Valores que dan un resultado no válido"
        '
        'TValValidos
        '
        Me.TValValidos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TValValidos.Location = New System.Drawing.Point(255, 86)
        Me.TValValidos.Name = "TValValidos"
        Me.TValValidos.Size = New System.Drawing.Size(504, 20)
        Me.TValValidos.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(176, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Valores que dan un resultado válido"
        '
        'CoTipoDatos
        '
        Me.CoTipoDatos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoDatos.FormattingEnabled = True
        Me.CoTipoDatos.Location = New System.Drawing.Point(68, 43)
        Me.CoTipoDatos.Name = "CoTipoDatos"
        Me.CoTipoDatos.Size = New System.Drawing.Size(100, 21)
        Me.CoTipoDatos.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Tipo datos"
        '
        'TDescripcion
        '
        Me.TDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDescripcion.Location = New System.Drawing.Point(255, 13)
        Me.TDescripcion.Name = "TDescripcion"
        Me.TDescripcion.Size = New System.Drawing.Size(504, 20)
        Me.TDescripcion.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(189, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Descripción"
        '
        'TConcepto
        '
        Me.TConcepto.Location = New System.Drawing.Point(68, 13)
        Me.TConcepto.Name = "TConcepto"
        Me.TConcepto.Size = New System.Drawing.Size(100, 20)
        Me.TConcepto.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Concepto"
        '
        'TS2
        '
        Me.TS2.Enabled = False
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Cancelar, Me.TSB_Grabar, Me.ToolStripSeparator2})
        Me.TS2.Location = New System.Drawing.Point(0, 0)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(771, 25)
        Me.TS2.TabIndex = 5
        Me.TS2.Text = "ToolStrip2"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Imagenes.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Grabar.Text = "&Grabar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TValorDefecto
        '
        Me.TValorDefecto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TValorDefecto.Location = New System.Drawing.Point(255, 163)
        Me.TValorDefecto.Name = "TValorDefecto"
        Me.TValorDefecto.Size = New System.Drawing.Size(504, 20)
        Me.TValorDefecto.TabIndex = 12
        '
        'LValorDefecto
        '
        Me.LValorDefecto.AutoSize = True
        Me.LValorDefecto.Location = New System.Drawing.Point(146, 166)
        Me.LValorDefecto.Name = "LValorDefecto"
        Me.LValorDefecto.Size = New System.Drawing.Size(88, 13)
        Me.LValorDefecto.TabIndex = 11
        Me.LValorDefecto.Text = "Valor por defecto"
        '
        'FCalidadConceptos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 519)
        Me.Controls.Add(Me.SplitC)
        Me.Name = "FCalidadConceptos"
        Me.Text = "Conceptos de calidad"
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel1.PerformLayout()
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.Panel2.PerformLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Grabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents TDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TConcepto As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChSoloIndicados As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TValNoValidos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TValValidos As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CoTipoDatos As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TValorDefecto As System.Windows.Forms.TextBox
    Friend WithEvents LValorDefecto As System.Windows.Forms.Label
End Class
End Namespace
