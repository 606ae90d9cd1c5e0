<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEnvases
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageEnvases = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPagePuntoVerde = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitCPuntoVerde = New DevExpress.XtraEditors.SplitContainerControl()
        Me.LVTipos = New System.Windows.Forms.ListView()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TiposRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TiposCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TiposNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TiposEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TiposBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TiposImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TiposCerrar = New System.Windows.Forms.ToolStripButton()
        Me.LVPV = New System.Windows.Forms.ListView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.TST_PuntoVerde = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_FPRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FPCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_FPNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FPEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_FPBorrar = New System.Windows.Forms.ToolStripButton()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPagePuntoVerde.SuspendLayout()
        CType(Me.SplitCPuntoVerde, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCPuntoVerde.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCPuntoVerde.Panel1.SuspendLayout()
        CType(Me.SplitCPuntoVerde.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCPuntoVerde.Panel2.SuspendLayout()
        Me.SplitCPuntoVerde.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(4, 4)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageEnvases
        Me.XtraTabC.Size = New System.Drawing.Size(718, 472)
        Me.XtraTabC.TabIndex = 0
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageEnvases, Me.XtraTabPagePuntoVerde})
        '
        'XtraTabPageEnvases
        '
        Me.XtraTabPageEnvases.Name = "XtraTabPageEnvases"
        Me.XtraTabPageEnvases.Size = New System.Drawing.Size(716, 447)
        Me.XtraTabPageEnvases.Text = "Envases"
        '
        'XtraTabPagePuntoVerde
        '
        Me.XtraTabPagePuntoVerde.Controls.Add(Me.SplitCPuntoVerde)
        Me.XtraTabPagePuntoVerde.Name = "XtraTabPagePuntoVerde"
        Me.XtraTabPagePuntoVerde.Size = New System.Drawing.Size(716, 447)
        Me.XtraTabPagePuntoVerde.Text = "Punto verde"
        '
        'SplitCPuntoVerde
        '
        Me.SplitCPuntoVerde.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCPuntoVerde.Horizontal = False
        Me.SplitCPuntoVerde.Location = New System.Drawing.Point(0, 0)
        Me.SplitCPuntoVerde.Name = "SplitCPuntoVerde"
        '
        'SplitCPuntoVerde.Panel1
        '
        Me.SplitCPuntoVerde.Panel1.Controls.Add(Me.LVTipos)
        Me.SplitCPuntoVerde.Panel1.Controls.Add(Me.TS2)
        Me.SplitCPuntoVerde.Panel1.Text = "Panel1"
        '
        'SplitCPuntoVerde.Panel2
        '
        Me.SplitCPuntoVerde.Panel2.Controls.Add(Me.LVPV)
        Me.SplitCPuntoVerde.Panel2.Controls.Add(Me.ToolStrip1)
        Me.SplitCPuntoVerde.Panel2.Text = "Panel2"
        Me.SplitCPuntoVerde.Size = New System.Drawing.Size(716, 447)
        Me.SplitCPuntoVerde.SplitterPosition = 188
        Me.SplitCPuntoVerde.TabIndex = 0
        '
        'LVTipos
        '
        Me.LVTipos.BackColor = System.Drawing.SystemColors.Window
        Me.LVTipos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVTipos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVTipos.FullRowSelect = True
        Me.LVTipos.GridLines = True
        Me.LVTipos.HideSelection = False
        Me.LVTipos.Location = New System.Drawing.Point(0, 25)
        Me.LVTipos.Name = "LVTipos"
        Me.LVTipos.Size = New System.Drawing.Size(716, 163)
        Me.LVTipos.TabIndex = 17
        Me.LVTipos.UseCompatibleStateImageBehavior = False
        Me.LVTipos.View = System.Windows.Forms.View.Details
        '
        'TS2
        '
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.TSB_TiposRehacerLista, Me.TSB_TiposCopiar, Me.ToolStripSeparator7, Me.TSB_TiposNuevo, Me.TSB_TiposEditar, Me.TSB_TiposBorrar, Me.ToolStripSeparator8, Me.TSB_TiposImprimir, Me.ToolStripSeparator6, Me.TSB_TiposCerrar})
        Me.TS2.Location = New System.Drawing.Point(0, 0)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(716, 25)
        Me.TS2.TabIndex = 16
        Me.TS2.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(154, 22)
        Me.ToolStripLabel2.Text = "TIPOS DE PUNTO VERDE"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_TiposRehacerLista
        '
        Me.TSB_TiposRehacerLista.Image = My.Resources.Resources.Refresh_16x16
        Me.TSB_TiposRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TiposRehacerLista.Name = "TSB_TiposRehacerLista"
        Me.TSB_TiposRehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_TiposRehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_TiposCopiar
        '
        Me.TSB_TiposCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_TiposCopiar.Image = My.Resources.Resources.CopyHS
        Me.TSB_TiposCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TiposCopiar.Name = "TSB_TiposCopiar"
        Me.TSB_TiposCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_TiposCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_TiposNuevo
        '
        Me.TSB_TiposNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TiposNuevo.Name = "TSB_TiposNuevo"
        Me.TSB_TiposNuevo.Size = New System.Drawing.Size(46, 22)
        Me.TSB_TiposNuevo.Text = "Nuevo"
        '
        'TSB_TiposEditar
        '
        Me.TSB_TiposEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TiposEditar.Name = "TSB_TiposEditar"
        Me.TSB_TiposEditar.Size = New System.Drawing.Size(41, 22)
        Me.TSB_TiposEditar.Text = "Editar"
        '
        'TSB_TiposBorrar
        '
        Me.TSB_TiposBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TiposBorrar.Name = "TSB_TiposBorrar"
        Me.TSB_TiposBorrar.Size = New System.Drawing.Size(43, 22)
        Me.TSB_TiposBorrar.Text = "Borrar"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_TiposImprimir
        '
        Me.TSB_TiposImprimir.Image = My.Resources.Resources.Print_16x16
        Me.TSB_TiposImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TiposImprimir.Name = "TSB_TiposImprimir"
        Me.TSB_TiposImprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_TiposImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_TiposCerrar
        '
        Me.TSB_TiposCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TiposCerrar.Name = "TSB_TiposCerrar"
        Me.TSB_TiposCerrar.Size = New System.Drawing.Size(43, 22)
        Me.TSB_TiposCerrar.Text = "Cerrar"
        '
        'LVPV
        '
        Me.LVPV.BackColor = System.Drawing.SystemColors.Window
        Me.LVPV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVPV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVPV.FullRowSelect = True
        Me.LVPV.GridLines = True
        Me.LVPV.HideSelection = False
        Me.LVPV.Location = New System.Drawing.Point(0, 25)
        Me.LVPV.Name = "LVPV"
        Me.LVPV.Size = New System.Drawing.Size(716, 224)
        Me.LVPV.TabIndex = 18
        Me.LVPV.UseCompatibleStateImageBehavior = False
        Me.LVPV.View = System.Windows.Forms.View.Details
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.TST_PuntoVerde, Me.ToolStripSeparator9, Me.TSB_FPRehacerLista, Me.TSB_FPCopiar, Me.ToolStripSeparator10, Me.TSB_FPNuevo, Me.TSB_FPEditar, Me.TSB_FPBorrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(716, 25)
        Me.ToolStrip1.TabIndex = 17
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(231, 22)
        Me.ToolStripLabel3.Text = "DETALLE DEL TIPO DE PUNTO VERDE"
        '
        'TST_PuntoVerde
        '
        Me.TST_PuntoVerde.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TST_PuntoVerde.Name = "TST_PuntoVerde"
        Me.TST_PuntoVerde.Size = New System.Drawing.Size(100, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_FPRehacerLista
        '
        Me.TSB_FPRehacerLista.Image = My.Resources.Resources.Refresh_16x16
        Me.TSB_FPRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPRehacerLista.Name = "TSB_FPRehacerLista"
        Me.TSB_FPRehacerLista.Size = New System.Drawing.Size(23, 22)
        '
        'TSB_FPCopiar
        '
        Me.TSB_FPCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_FPCopiar.Image = My.Resources.Resources.CopyHS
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
        Me.TSB_FPNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPNuevo.Name = "TSB_FPNuevo"
        Me.TSB_FPNuevo.Size = New System.Drawing.Size(46, 22)
        Me.TSB_FPNuevo.Text = "Nuevo"
        '
        'TSB_FPEditar
        '
        Me.TSB_FPEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPEditar.Name = "TSB_FPEditar"
        Me.TSB_FPEditar.Size = New System.Drawing.Size(41, 22)
        Me.TSB_FPEditar.Text = "Editar"
        '
        'TSB_FPBorrar
        '
        Me.TSB_FPBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_FPBorrar.Name = "TSB_FPBorrar"
        Me.TSB_FPBorrar.Size = New System.Drawing.Size(43, 22)
        Me.TSB_FPBorrar.Text = "Borrar"
        '
        'FrmEnvases
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(726, 480)
        Me.Controls.Add(Me.XtraTabC)
        Me.Name = "FrmEnvases"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Envases"
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPagePuntoVerde.ResumeLayout(False)
        CType(Me.SplitCPuntoVerde.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCPuntoVerde.Panel1.ResumeLayout(False)
        Me.SplitCPuntoVerde.Panel1.PerformLayout()
        CType(Me.SplitCPuntoVerde.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCPuntoVerde.Panel2.ResumeLayout(False)
        Me.SplitCPuntoVerde.Panel2.PerformLayout()
        CType(Me.SplitCPuntoVerde, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCPuntoVerde.ResumeLayout(False)
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageEnvases As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPagePuntoVerde As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SplitCPuntoVerde As DevExpress.XtraEditors.SplitContainerControl
    Public WithEvents LVTipos As ListView
    Friend WithEvents TS2 As ToolStrip
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSB_TiposRehacerLista As ToolStripButton
    Friend WithEvents TSB_TiposCopiar As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents TSB_TiposNuevo As ToolStripButton
    Friend WithEvents TSB_TiposEditar As ToolStripButton
    Friend WithEvents TSB_TiposBorrar As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents TSB_TiposImprimir As ToolStripButton
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents TSB_TiposCerrar As ToolStripButton
    Public WithEvents LVPV As ListView
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel3 As ToolStripLabel
    Friend WithEvents TST_PuntoVerde As ToolStripTextBox
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TSB_FPRehacerLista As ToolStripButton
    Friend WithEvents TSB_FPCopiar As ToolStripButton
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents TSB_FPNuevo As ToolStripButton
    Friend WithEvents TSB_FPEditar As ToolStripButton
    Friend WithEvents TSB_FPBorrar As ToolStripButton
End Class
