Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDepoConceptos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.FrCab = New System.Windows.Forms.GroupBox()
        Me.BTarifa_1 = New System.Windows.Forms.Button()
        Me.BTarifa_0 = New System.Windows.Forms.Button()
        Me.LDoc = New System.Windows.Forms.Label()
        Me.FrConc = New System.Windows.Forms.GroupBox()
        Me.LV = New System.Windows.Forms.ListView()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.FrCab.SuspendLayout()
        Me.FrConc.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(531, 28)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(97, 29)
        Me.BCerrar.TabIndex = 3
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FrCab
        '
        Me.FrCab.BackColor = System.Drawing.SystemColors.Control
        Me.FrCab.Controls.Add(Me.BTarifa_1)
        Me.FrCab.Controls.Add(Me.BTarifa_0)
        Me.FrCab.Controls.Add(Me.LDoc)
        Me.FrCab.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrCab.Location = New System.Drawing.Point(12, 12)
        Me.FrCab.Name = "FrCab"
        Me.FrCab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCab.Size = New System.Drawing.Size(504, 53)
        Me.FrCab.TabIndex = 2
        Me.FrCab.TabStop = False
        Me.FrCab.Text = "DOCUMENTO"
        '
        'BTarifa_1
        '
        Me.BTarifa_1.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifa_1.Location = New System.Drawing.Point(372, 16)
        Me.BTarifa_1.Name = "BTarifa_1"
        Me.BTarifa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifa_1.Size = New System.Drawing.Size(117, 29)
        Me.BTarifa_1.TabIndex = 9
        Me.BTarifa_1.Text = "APLICAR TARIFA"
        Me.BTarifa_1.UseVisualStyleBackColor = False
        '
        'BTarifa_0
        '
        Me.BTarifa_0.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifa_0.Location = New System.Drawing.Point(264, 16)
        Me.BTarifa_0.Name = "BTarifa_0"
        Me.BTarifa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifa_0.Size = New System.Drawing.Size(97, 29)
        Me.BTarifa_0.TabIndex = 8
        Me.BTarifa_0.Text = "Mostrar TARIFA"
        Me.BTarifa_0.UseVisualStyleBackColor = False
        '
        'LDoc
        '
        Me.LDoc.BackColor = System.Drawing.SystemColors.Control
        Me.LDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDoc.Location = New System.Drawing.Point(8, 20)
        Me.LDoc.Name = "LDoc"
        Me.LDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDoc.Size = New System.Drawing.Size(245, 21)
        Me.LDoc.TabIndex = 2
        '
        'FrConc
        '
        Me.FrConc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrConc.BackColor = System.Drawing.SystemColors.Control
        Me.FrConc.Controls.Add(Me.LV)
        Me.FrConc.Controls.Add(Me.TS1)
        Me.FrConc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrConc.Location = New System.Drawing.Point(12, 71)
        Me.FrConc.Name = "FrConc"
        Me.FrConc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrConc.Size = New System.Drawing.Size(623, 311)
        Me.FrConc.TabIndex = 4
        Me.FrConc.TabStop = False
        Me.FrConc.Text = "CONCEPTOS A FACTURAR"
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(3, 41)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(617, 267)
        Me.LV.TabIndex = 50
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar})
        Me.TS1.Location = New System.Drawing.Point(3, 16)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(617, 25)
        Me.TS1.TabIndex = 8
        Me.TS1.Text = "ToolStrip1"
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
        'FDepoConceptos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(642, 394)
        Me.Controls.Add(Me.FrConc)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.FrCab)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FDepoConceptos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Conceptos a facturar"
        Me.FrCab.ResumeLayout(False)
        Me.FrConc.ResumeLayout(False)
        Me.FrConc.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents BCerrar As Button
    Public WithEvents FrCab As GroupBox
    Public WithEvents BTarifa_1 As Button
    Public WithEvents BTarifa_0 As Button
    Public WithEvents LDoc As Label
    Public WithEvents FrConc As GroupBox
    Friend WithEvents TS1 As ToolStrip
    Friend WithEvents TSB_RehacerLista As ToolStripButton
    Friend WithEvents TSB_Copiar As ToolStripButton
    Friend WithEvents TSB_Imprimir As ToolStripButton
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents TSB_Nuevo As ToolStripButton
    Friend WithEvents TSB_Editar As ToolStripButton
    Friend WithEvents TSB_Borrar As ToolStripButton
    Public WithEvents LV As ListView
End Class
End Namespace
