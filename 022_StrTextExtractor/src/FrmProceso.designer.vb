<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProceso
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
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BRehacerLista = New DevExpress.XtraEditors.SimpleButton()
        Me.BVerCampos = New DevExpress.XtraEditors.SimpleButton()
        Me.BAbrirActual = New DevExpress.XtraEditors.SimpleButton()
        Me.TIdSesion = New DevExpress.XtraEditors.TextEdit()
        Me.LIdSesion = New DevExpress.XtraEditors.LabelControl()
        Me.BAsignarPlantilla = New DevExpress.XtraEditors.SimpleButton()
        Me.BCarpeta = New DevExpress.XtraEditors.SimpleButton()
        Me.BProcesar = New DevExpress.XtraEditors.SimpleButton()
        Me.BArchivo = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelInf = New DevExpress.XtraEditors.PanelControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.P1 = New System.Windows.Forms.PictureBox()
        Me.SplitCVinculos = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GrLista = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageDocs = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageLog = New DevExpress.XtraTab.XtraTabPage()
        Me.ListLog = New DevExpress.XtraEditors.ListBoxControl()
        Me.PanelLogTop = New DevExpress.XtraEditors.PanelControl()
        Me.BVaciarLog = New DevExpress.XtraEditors.SimpleButton()
        Me.BLogCopiar = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TIdSesion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelInf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCVinculos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCVinculos.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVinculos.Panel1.SuspendLayout()
        CType(Me.SplitCVinculos.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVinculos.SuspendLayout()
        CType(Me.GrLista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageDocs.SuspendLayout()
        Me.XtraTabPageLog.SuspendLayout()
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelLogTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLogTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BRehacerLista)
        Me.PanelTop.Controls.Add(Me.BVerCampos)
        Me.PanelTop.Controls.Add(Me.BAbrirActual)
        Me.PanelTop.Controls.Add(Me.TIdSesion)
        Me.PanelTop.Controls.Add(Me.LIdSesion)
        Me.PanelTop.Controls.Add(Me.BAsignarPlantilla)
        Me.PanelTop.Controls.Add(Me.BCarpeta)
        Me.PanelTop.Controls.Add(Me.BProcesar)
        Me.PanelTop.Controls.Add(Me.BArchivo)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 4)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1085, 56)
        Me.PanelTop.TabIndex = 0
        '
        'BRehacerLista
        '
        Me.BRehacerLista.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BRehacerLista.ImageOptions.SvgImage = My.Resources.Resources.changeview
        Me.BRehacerLista.Location = New System.Drawing.Point(5, 5)
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.Size = New System.Drawing.Size(55, 45)
        Me.BRehacerLista.TabIndex = 8
        Me.BRehacerLista.ToolTip = "(F5) Rehacer lista"
        '
        'BVerCampos
        '
        Me.BVerCampos.ImageOptions.SvgImage = My.Resources.Resources.showallfieldcodes
        Me.BVerCampos.Location = New System.Drawing.Point(434, 6)
        Me.BVerCampos.Name = "BVerCampos"
        Me.BVerCampos.Size = New System.Drawing.Size(126, 45)
        Me.BVerCampos.TabIndex = 7
        Me.BVerCampos.Text = "Ver campos"
        '
        'BAbrirActual
        '
        Me.BAbrirActual.ImageOptions.SvgImage = My.Resources.Resources.imageload
        Me.BAbrirActual.Location = New System.Drawing.Point(302, 5)
        Me.BAbrirActual.Name = "BAbrirActual"
        Me.BAbrirActual.Size = New System.Drawing.Size(126, 45)
        Me.BAbrirActual.TabIndex = 6
        Me.BAbrirActual.Text = "Abrir PDF actual"
        '
        'TIdSesion
        '
        Me.TIdSesion.Location = New System.Drawing.Point(955, 18)
        Me.TIdSesion.Name = "TIdSesion"
        Me.TIdSesion.Size = New System.Drawing.Size(65, 20)
        Me.TIdSesion.TabIndex = 5
        '
        'LIdSesion
        '
        Me.LIdSesion.Location = New System.Drawing.Point(906, 21)
        Me.LIdSesion.Name = "LIdSesion"
        Me.LIdSesion.Size = New System.Drawing.Size(43, 13)
        Me.LIdSesion.TabIndex = 4
        Me.LIdSesion.Text = "Id sesión"
        '
        'BAsignarPlantilla
        '
        Me.BAsignarPlantilla.ImageOptions.SvgImage = My.Resources.Resources.selectpivottable
        Me.BAsignarPlantilla.Location = New System.Drawing.Point(599, 5)
        Me.BAsignarPlantilla.Name = "BAsignarPlantilla"
        Me.BAsignarPlantilla.Size = New System.Drawing.Size(137, 45)
        Me.BAsignarPlantilla.TabIndex = 2
        Me.BAsignarPlantilla.Text = "Asignar plantilla"
        '
        'BCarpeta
        '
        Me.BCarpeta.ImageOptions.SvgImage = My.Resources.Resources.open2
        Me.BCarpeta.Location = New System.Drawing.Point(175, 5)
        Me.BCarpeta.Name = "BCarpeta"
        Me.BCarpeta.Size = New System.Drawing.Size(93, 45)
        Me.BCarpeta.TabIndex = 2
        Me.BCarpeta.Text = "Carpeta"
        '
        'BProcesar
        '
        Me.BProcesar.ImageOptions.SvgImage = My.Resources.Resources.scatterchartlabeloptions
        Me.BProcesar.Location = New System.Drawing.Point(742, 5)
        Me.BProcesar.Name = "BProcesar"
        Me.BProcesar.Size = New System.Drawing.Size(121, 45)
        Me.BProcesar.TabIndex = 3
        Me.BProcesar.Text = "Procesar"
        '
        'BArchivo
        '
        Me.BArchivo.ImageOptions.SvgImage = My.Resources.Resources.addfile
        Me.BArchivo.Location = New System.Drawing.Point(76, 5)
        Me.BArchivo.Name = "BArchivo"
        Me.BArchivo.Size = New System.Drawing.Size(93, 45)
        Me.BArchivo.TabIndex = 1
        Me.BArchivo.Text = "Archivos"
        '
        'PanelInf
        '
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(4, 402)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(1085, 31)
        Me.PanelInf.TabIndex = 2
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.P1)
        Me.SplitContainerControl1.Panel1.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.SplitCVinculos)
        Me.SplitContainerControl1.Panel2.Padding = New System.Windows.Forms.Padding(4)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1083, 317)
        Me.SplitContainerControl1.SplitterPosition = 64
        Me.SplitContainerControl1.TabIndex = 3
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.Color.White
        Me.P1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.P1.Location = New System.Drawing.Point(4, 4)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(56, 309)
        Me.P1.TabIndex = 0
        Me.P1.TabStop = False
        '
        'SplitCVinculos
        '
        Me.SplitCVinculos.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitCVinculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCVinculos.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCVinculos.Location = New System.Drawing.Point(4, 4)
        Me.SplitCVinculos.Name = "SplitCVinculos"
        '
        'SplitCVinculos.Panel1
        '
        Me.SplitCVinculos.Panel1.Controls.Add(Me.GrLista)
        Me.SplitCVinculos.Panel1.Text = "Panel1"
        Me.SplitCVinculos.Panel2.Text = "Panel2"
        Me.SplitCVinculos.Size = New System.Drawing.Size(1001, 309)
        Me.SplitCVinculos.SplitterPosition = 351
        Me.SplitCVinculos.TabIndex = 6
        Me.SplitCVinculos.Text = "SplitContainerControl1"
        '
        'GrLista
        '
        Me.GrLista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrLista.Location = New System.Drawing.Point(0, 0)
        Me.GrLista.MainView = Me.GridView1
        Me.GrLista.Name = "GrLista"
        Me.GrLista.Size = New System.Drawing.Size(640, 309)
        Me.GrLista.TabIndex = 0
        Me.GrLista.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GrLista
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(4, 60)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageDocs
        Me.XtraTabControl1.Size = New System.Drawing.Size(1085, 342)
        Me.XtraTabControl1.TabIndex = 4
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageDocs, Me.XtraTabPageLog})
        '
        'XtraTabPageDocs
        '
        Me.XtraTabPageDocs.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPageDocs.Name = "XtraTabPageDocs"
        Me.XtraTabPageDocs.Size = New System.Drawing.Size(1083, 317)
        Me.XtraTabPageDocs.Text = "Procesar documentos"
        '
        'XtraTabPageLog
        '
        Me.XtraTabPageLog.Controls.Add(Me.ListLog)
        Me.XtraTabPageLog.Controls.Add(Me.PanelLogTop)
        Me.XtraTabPageLog.Name = "XtraTabPageLog"
        Me.XtraTabPageLog.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageLog.Size = New System.Drawing.Size(1083, 317)
        Me.XtraTabPageLog.Text = "Log"
        '
        'ListLog
        '
        Me.ListLog.Appearance.Font = New System.Drawing.Font("Consolas", 9.0!)
        Me.ListLog.Appearance.Options.UseFont = True
        Me.ListLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListLog.Location = New System.Drawing.Point(4, 46)
        Me.ListLog.Name = "ListLog"
        Me.ListLog.Size = New System.Drawing.Size(1075, 267)
        Me.ListLog.TabIndex = 1
        '
        'PanelLogTop
        '
        Me.PanelLogTop.Controls.Add(Me.BVaciarLog)
        Me.PanelLogTop.Controls.Add(Me.BLogCopiar)
        Me.PanelLogTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLogTop.Location = New System.Drawing.Point(4, 4)
        Me.PanelLogTop.Name = "PanelLogTop"
        Me.PanelLogTop.Size = New System.Drawing.Size(1075, 42)
        Me.PanelLogTop.TabIndex = 0
        '
        'BVaciarLog
        '
        Me.BVaciarLog.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BVaciarLog.ImageOptions.SvgImage = My.Resources.Resources.cancel
        Me.BVaciarLog.ImageOptions.SvgImageSize = New System.Drawing.Size(25, 25)
        Me.BVaciarLog.Location = New System.Drawing.Point(90, 3)
        Me.BVaciarLog.Name = "BVaciarLog"
        Me.BVaciarLog.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BVaciarLog.Size = New System.Drawing.Size(55, 37)
        Me.BVaciarLog.TabIndex = 10
        Me.BVaciarLog.Text = "Vaciar log"
        Me.BVaciarLog.ToolTip = "(F5) Rehacer lista"
        '
        'BLogCopiar
        '
        Me.BLogCopiar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BLogCopiar.ImageOptions.SvgImage = My.Resources.Resources.copy
        Me.BLogCopiar.ImageOptions.SvgImageSize = New System.Drawing.Size(25, 25)
        Me.BLogCopiar.Location = New System.Drawing.Point(5, 3)
        Me.BLogCopiar.Name = "BLogCopiar"
        Me.BLogCopiar.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BLogCopiar.Size = New System.Drawing.Size(57, 37)
        Me.BLogCopiar.TabIndex = 9
        Me.BLogCopiar.Text = "Copiar log"
        Me.BLogCopiar.ToolTip = "(F5) Rehacer lista"
        '
        'FrmProceso
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1093, 437)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmProceso"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Extractor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TIdSesion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelInf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCVinculos.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVinculos.Panel1.ResumeLayout(False)
        CType(Me.SplitCVinculos.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCVinculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVinculos.ResumeLayout(False)
        CType(Me.GrLista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageDocs.ResumeLayout(False)
        Me.XtraTabPageLog.ResumeLayout(False)
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelLogTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLogTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelInf As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents P1 As PictureBox
    Friend WithEvents SplitCVinculos As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BCarpeta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BArchivo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GrLista As DevExpress.XtraGrid.GridControl
    Friend WithEvents BProcesar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BAsignarPlantilla As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TIdSesion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LIdSesion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BAbrirActual As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BVerCampos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRehacerLista As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageDocs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageLog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ListLog As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents PanelLogTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BLogCopiar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BVaciarLog As DevExpress.XtraEditors.SimpleButton
End Class
