Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEstructurasCodigosBarras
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
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabEstructuras = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LVEst = New System.Windows.Forms.ListView()
        Me.GrDetalle = New System.Windows.Forms.GroupBox()
        Me.LVLineas = New System.Windows.Forms.ListView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TST_Estructura = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_FPRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FPCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_FPNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FPEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FPBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Campos = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Equivalencias = New System.Windows.Forms.ToolStripButton()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EstRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EstCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EstNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EstEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_EstBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EstImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_EstCerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabC.SuspendLayout()
        Me.TabEstructuras.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GrDetalle.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabEstructuras)
        Me.TabC.Location = New System.Drawing.Point(3, 3)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(761, 563)
        Me.TabC.TabIndex = 3
        '
        'TabEstructuras
        '
        Me.TabEstructuras.Controls.Add(Me.SplitContainer1)
        Me.TabEstructuras.Controls.Add(Me.TS2)
        Me.TabEstructuras.Location = New System.Drawing.Point(4, 22)
        Me.TabEstructuras.Name = "TabEstructuras"
        Me.TabEstructuras.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEstructuras.Size = New System.Drawing.Size(753, 537)
        Me.TabEstructuras.TabIndex = 1
        Me.TabEstructuras.Text = "Estructuras"
        Me.TabEstructuras.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LVEst)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GrDetalle)
        Me.SplitContainer1.Size = New System.Drawing.Size(747, 506)
        Me.SplitContainer1.SplitterDistance = 87
        Me.SplitContainer1.TabIndex = 17
        '
        'LVEst
        '
        Me.LVEst.BackColor = System.Drawing.SystemColors.Window
        Me.LVEst.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVEst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVEst.FullRowSelect = True
        Me.LVEst.GridLines = True
        Me.LVEst.HideSelection = False
        Me.LVEst.Location = New System.Drawing.Point(0, 0)
        Me.LVEst.Name = "LVEst"
        Me.LVEst.Size = New System.Drawing.Size(747, 87)
        Me.LVEst.TabIndex = 15
        Me.LVEst.UseCompatibleStateImageBehavior = False
        Me.LVEst.View = System.Windows.Forms.View.Details
        '
        'GrDetalle
        '
        Me.GrDetalle.Controls.Add(Me.LVLineas)
        Me.GrDetalle.Controls.Add(Me.ToolStrip1)
        Me.GrDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrDetalle.Location = New System.Drawing.Point(0, 0)
        Me.GrDetalle.Name = "GrDetalle"
        Me.GrDetalle.Size = New System.Drawing.Size(747, 415)
        Me.GrDetalle.TabIndex = 16
        Me.GrDetalle.TabStop = False
        '
        'LVLineas
        '
        Me.LVLineas.BackColor = System.Drawing.SystemColors.Window
        Me.LVLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVLineas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVLineas.FullRowSelect = True
        Me.LVLineas.GridLines = True
        Me.LVLineas.HideSelection = False
        Me.LVLineas.Location = New System.Drawing.Point(3, 41)
        Me.LVLineas.Name = "LVLineas"
        Me.LVLineas.Size = New System.Drawing.Size(741, 371)
        Me.LVLineas.TabIndex = 16
        Me.LVLineas.UseCompatibleStateImageBehavior = False
        Me.LVLineas.View = System.Windows.Forms.View.Details
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.TST_Estructura, Me.ToolStripSeparator9, Me.TSB_FPRehacerLista, Me.TSB_FPCopiar, Me.ToolStripSeparator10, Me.TSB_FPNuevo, Me.TSB_FPEditar, Me.TSB_FPBorrar, Me.ToolStripSeparator1, Me.TSB_Campos, Me.TSB_Equivalencias})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(741, 25)
        Me.ToolStrip1.TabIndex = 15
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(188, 22)
        Me.ToolStripLabel3.Text = "DETALLE DE LA ESTRUCTURA"
        '
        'TST_Estructura
        '
        Me.TST_Estructura.Name = "TST_Estructura"
        Me.TST_Estructura.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_FPRehacerLista
        '
        Me.TSB_FPRehacerLista.Image = Global.My.Resources.Imagenes.RehacerLista_16
        Me.TSB_FPRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPRehacerLista.Name = "TSB_FPRehacerLista"
        Me.TSB_FPRehacerLista.Size = New System.Drawing.Size(23, 22)
        '
        'TSB_FPCopiar
        '
        Me.TSB_FPCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_FPCopiar.Image = Global.My.Resources.Imagenes.CopyHS
        Me.TSB_FPCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPCopiar.Name = "TSB_FPCopiar"
        Me.TSB_FPCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_FPCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_FPNuevo
        '
        Me.TSB_FPNuevo.Image = Global.My.Resources.Imagenes.NewDocumentHS
        Me.TSB_FPNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPNuevo.Name = "TSB_FPNuevo"
        Me.TSB_FPNuevo.Size = New System.Drawing.Size(63, 22)
        Me.TSB_FPNuevo.Text = "Nuevo"
        '
        'TSB_FPEditar
        '
        Me.TSB_FPEditar.Image = Global.My.Resources.Imagenes.openHS
        Me.TSB_FPEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPEditar.Name = "TSB_FPEditar"
        Me.TSB_FPEditar.Size = New System.Drawing.Size(61, 22)
        Me.TSB_FPEditar.Text = "Editar"
        '
        'TSB_FPBorrar
        '
        Me.TSB_FPBorrar.Image = Global.My.Resources.Imagenes.DeleteHS
        Me.TSB_FPBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPBorrar.Name = "TSB_FPBorrar"
        Me.TSB_FPBorrar.Size = New System.Drawing.Size(64, 22)
        Me.TSB_FPBorrar.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Campos
        '
        Me.TSB_Campos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Campos.Name = "TSB_Campos"
        Me.TSB_Campos.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Campos.Text = "Campos"
        '
        'TSB_Equivalencias
        '
        Me.TSB_Equivalencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Equivalencias.Name = "TSB_Equivalencias"
        Me.TSB_Equivalencias.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Equivalencias.Text = "Equivalencias"
        '
        'TS2
        '
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.TSB_EstRehacerLista, Me.TSB_EstCopiar, Me.ToolStripSeparator7, Me.TSB_EstNuevo, Me.TSB_EstEditar, Me.TSB_EstBorrar, Me.ToolStripSeparator8, Me.TSB_EstImprimir, Me.ToolStripSeparator6, Me.TSB_EstCerrar})
        Me.TS2.Location = New System.Drawing.Point(3, 3)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(747, 25)
        Me.TS2.TabIndex = 14
        Me.TS2.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripLabel2.Text = "ESTRUCTURAS"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EstRehacerLista
        '
        Me.TSB_EstRehacerLista.Image = Global.My.Resources.Imagenes.RehacerLista_16
        Me.TSB_EstRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstRehacerLista.Name = "TSB_EstRehacerLista"
        Me.TSB_EstRehacerLista.Size = New System.Drawing.Size(130, 22)
        Me.TSB_EstRehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_EstCopiar
        '
        Me.TSB_EstCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_EstCopiar.Image = Global.My.Resources.Imagenes.CopyHS
        Me.TSB_EstCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstCopiar.Name = "TSB_EstCopiar"
        Me.TSB_EstCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_EstCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EstNuevo
        '
        Me.TSB_EstNuevo.Image = Global.My.Resources.Imagenes.NewDocumentHS
        Me.TSB_EstNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstNuevo.Name = "TSB_EstNuevo"
        Me.TSB_EstNuevo.Size = New System.Drawing.Size(63, 22)
        Me.TSB_EstNuevo.Text = "Nuevo"
        '
        'TSB_EstEditar
        '
        Me.TSB_EstEditar.Image = Global.My.Resources.Imagenes.openHS
        Me.TSB_EstEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstEditar.Name = "TSB_EstEditar"
        Me.TSB_EstEditar.Size = New System.Drawing.Size(61, 22)
        Me.TSB_EstEditar.Text = "Editar"
        '
        'TSB_EstBorrar
        '
        Me.TSB_EstBorrar.Image = Global.My.Resources.Imagenes.DeleteHS
        Me.TSB_EstBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstBorrar.Name = "TSB_EstBorrar"
        Me.TSB_EstBorrar.Size = New System.Drawing.Size(64, 22)
        Me.TSB_EstBorrar.Text = "Borrar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EstImprimir
        '
        Me.TSB_EstImprimir.Image = Global.My.Resources.Imagenes.PrintHS
        Me.TSB_EstImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstImprimir.Name = "TSB_EstImprimir"
        Me.TSB_EstImprimir.Size = New System.Drawing.Size(77, 22)
        Me.TSB_EstImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_EstCerrar
        '
        Me.TSB_EstCerrar.Image = Global.My.Resources.Imagenes.Cerrar16
        Me.TSB_EstCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_EstCerrar.Name = "TSB_EstCerrar"
        Me.TSB_EstCerrar.Size = New System.Drawing.Size(65, 22)
        Me.TSB_EstCerrar.Text = "Cerrar"
        '
        'FEstructurasCodigosBarras
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 568)
        Me.Controls.Add(Me.TabC)
        Me.Name = "FEstructurasCodigosBarras"
        Me.Text = "Estructuras de Códigos de Barras"
        Me.TabC.ResumeLayout(False)
        Me.TabEstructuras.ResumeLayout(False)
        Me.TabEstructuras.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GrDetalle.ResumeLayout(False)
        Me.GrDetalle.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabC As TabControl
    Friend WithEvents TabEstructuras As TabPage
    Friend WithEvents SplitContainer1 As SplitContainer
    Public WithEvents LVEst As ListView
    Friend WithEvents GrDetalle As GroupBox
    Public WithEvents LVLineas As ListView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents TST_Estructura As ToolStripTextBox
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TSB_FPRehacerLista As ToolStripButton
    Friend WithEvents TSB_FPCopiar As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents TSB_FPNuevo As ToolStripButton
    Friend WithEvents TSB_FPEditar As ToolStripButton
    Friend WithEvents TSB_FPBorrar As ToolStripButton
    Friend WithEvents TS2 As ToolStrip
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSB_EstRehacerLista As ToolStripButton
    Friend WithEvents TSB_EstCopiar As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents TSB_EstNuevo As ToolStripButton
    Friend WithEvents TSB_EstEditar As ToolStripButton
    Friend WithEvents TSB_EstBorrar As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents TSB_EstImprimir As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents TSB_EstCerrar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_Equivalencias As ToolStripButton
    Friend WithEvents TSB_Campos As ToolStripButton
End Class
End Namespace
