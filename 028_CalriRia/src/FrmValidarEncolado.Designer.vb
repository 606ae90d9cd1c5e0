<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmValidarEncolado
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BProcesar = New DevExpress.XtraEditors.SimpleButton()
        Me.BRehacerLista = New DevExpress.XtraEditors.SimpleButton()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BEncolados = New DevExpress.XtraEditors.SimpleButton()
        Me.BLotes = New DevExpress.XtraEditors.SimpleButton()
        Me.TFecha = New DevExpress.XtraEditors.ButtonEdit()
        Me.LFecha = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageProcesar = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridDocs = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabPageSetup = New DevExpress.XtraTab.XtraTabPage()
        Me.BTextExtractor = New DevExpress.XtraEditors.SimpleButton()
        Me.TDocScanEncol_Filtro = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TDocScanEncol_Ruta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.FSW = New System.IO.FileSystemWatcher()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageProcesar.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageSetup.SuspendLayout()
        CType(Me.TDocScanEncol_Filtro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDocScanEncol_Ruta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FSW, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BProcesar)
        Me.PanelTop.Controls.Add(Me.BRehacerLista)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.BEncolados)
        Me.PanelTop.Controls.Add(Me.BLotes)
        Me.PanelTop.Controls.Add(Me.TFecha)
        Me.PanelTop.Controls.Add(Me.LFecha)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 4)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1099, 55)
        Me.PanelTop.TabIndex = 0
        '
        'BProcesar
        '
        Me.BProcesar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BProcesar.Appearance.Options.UseFont = True
        Me.BProcesar.ImageOptions.SvgImage = My.Resources.Resources.properties
        Me.BProcesar.Location = New System.Drawing.Point(303, 5)
        Me.BProcesar.Name = "BProcesar"
        Me.BProcesar.Size = New System.Drawing.Size(184, 45)
        Me.BProcesar.TabIndex = 7
        Me.BProcesar.Text = "REPROCESAR"
        '
        'BRehacerLista
        '
        Me.BRehacerLista.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BRehacerLista.Appearance.Options.UseFont = True
        Me.BRehacerLista.ImageOptions.Location = CType(2, DevExpress.XtraEditors.ImageLocation)
        Me.BRehacerLista.ImageOptions.SvgImage = My.Resources.Resources.changeview
        Me.BRehacerLista.Location = New System.Drawing.Point(5, 5)
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.Size = New System.Drawing.Size(59, 45)
        Me.BRehacerLista.TabIndex = 6
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter5
        Me.BCerrar.Location = New System.Drawing.Point(945, 5)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(149, 45)
        Me.BCerrar.TabIndex = 5
        Me.BCerrar.Text = "CERRAR"
        '
        'BEncolados
        '
        Me.BEncolados.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BEncolados.Appearance.Options.UseFont = True
        Me.BEncolados.ImageOptions.SvgImage = My.Resources.Resources.printcurrentpage
        Me.BEncolados.Location = New System.Drawing.Point(686, 5)
        Me.BEncolados.Name = "BEncolados"
        Me.BEncolados.Size = New System.Drawing.Size(182, 45)
        Me.BEncolados.TabIndex = 4
        Me.BEncolados.Text = "ENCOLADOS"
        '
        'BLotes
        '
        Me.BLotes.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BLotes.Appearance.Options.UseFont = True
        Me.BLotes.ImageOptions.SvgImage = My.Resources.Resources.bo_price
        Me.BLotes.Location = New System.Drawing.Point(541, 5)
        Me.BLotes.Name = "BLotes"
        Me.BLotes.Size = New System.Drawing.Size(139, 45)
        Me.BLotes.TabIndex = 3
        Me.BLotes.Text = "LOTES"
        '
        'TFecha
        '
        Me.TFecha.EditValue = "01/01/2000"
        Me.TFecha.Location = New System.Drawing.Point(142, 14)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TFecha.Properties.Appearance.Options.UseFont = True
        Me.TFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(1, DevExpress.XtraEditors.Controls.ButtonPredefines), "", 25, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.TFecha.Size = New System.Drawing.Size(137, 30)
        Me.TFecha.TabIndex = 1
        '
        'LFecha
        '
        Me.LFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.LFecha.Appearance.Options.UseFont = True
        Me.LFecha.Location = New System.Drawing.Point(82, 17)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(50, 23)
        Me.LFecha.TabIndex = 0
        Me.LFecha.Text = "Fecha"
        '
        'XtraTabC
        '
        Me.XtraTabC.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.XtraTabC.Appearance.Options.UseFont = True
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(4, 59)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageProcesar
        Me.XtraTabC.Size = New System.Drawing.Size(1099, 601)
        Me.XtraTabC.TabIndex = 1
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageProcesar, Me.XtraTabPageSetup})
        '
        'XtraTabPageProcesar
        '
        Me.XtraTabPageProcesar.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPageProcesar.Name = "XtraTabPageProcesar"
        Me.XtraTabPageProcesar.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageProcesar.Size = New System.Drawing.Size(1097, 566)
        Me.XtraTabPageProcesar.Text = "Procesar documentos"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(4, 4)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridDocs)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1089, 558)
        Me.SplitContainerControl1.SplitterPosition = 521
        Me.SplitContainerControl1.TabIndex = 0
        '
        'GridDocs
        '
        Me.GridDocs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDocs.Location = New System.Drawing.Point(0, 0)
        Me.GridDocs.MainView = Me.GridView1
        Me.GridDocs.Name = "GridDocs"
        Me.GridDocs.Size = New System.Drawing.Size(521, 558)
        Me.GridDocs.TabIndex = 0
        Me.GridDocs.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridDocs
        Me.GridView1.Name = "GridView1"
        '
        'XtraTabPageSetup
        '
        Me.XtraTabPageSetup.Controls.Add(Me.BTextExtractor)
        Me.XtraTabPageSetup.Controls.Add(Me.TDocScanEncol_Filtro)
        Me.XtraTabPageSetup.Controls.Add(Me.LabelControl2)
        Me.XtraTabPageSetup.Controls.Add(Me.TDocScanEncol_Ruta)
        Me.XtraTabPageSetup.Controls.Add(Me.LabelControl1)
        Me.XtraTabPageSetup.Name = "XtraTabPageSetup"
        Me.XtraTabPageSetup.Size = New System.Drawing.Size(1097, 566)
        Me.XtraTabPageSetup.Text = "Setup"
        '
        'BTextExtractor
        '
        Me.BTextExtractor.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BTextExtractor.Appearance.Options.UseFont = True
        Me.BTextExtractor.ImageOptions.SvgImage = My.Resources.Resources.printcurrentpage
        Me.BTextExtractor.Location = New System.Drawing.Point(24, 27)
        Me.BTextExtractor.Name = "BTextExtractor"
        Me.BTextExtractor.Size = New System.Drawing.Size(229, 45)
        Me.BTextExtractor.TabIndex = 5
        Me.BTextExtractor.Text = "StrTextExtractor"
        '
        'TDocScanEncol_Filtro
        '
        Me.TDocScanEncol_Filtro.Location = New System.Drawing.Point(233, 150)
        Me.TDocScanEncol_Filtro.Name = "TDocScanEncol_Filtro"
        Me.TDocScanEncol_Filtro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TDocScanEncol_Filtro.Properties.Appearance.Options.UseFont = True
        Me.TDocScanEncol_Filtro.Properties.ReadOnly = True
        Me.TDocScanEncol_Filtro.Size = New System.Drawing.Size(688, 30)
        Me.TDocScanEncol_Filtro.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(24, 153)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(169, 23)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "DocScanEncol_Filtro"
        '
        'TDocScanEncol_Ruta
        '
        Me.TDocScanEncol_Ruta.Location = New System.Drawing.Point(233, 107)
        Me.TDocScanEncol_Ruta.Name = "TDocScanEncol_Ruta"
        Me.TDocScanEncol_Ruta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TDocScanEncol_Ruta.Properties.Appearance.Options.UseFont = True
        Me.TDocScanEncol_Ruta.Properties.ReadOnly = True
        Me.TDocScanEncol_Ruta.Size = New System.Drawing.Size(688, 30)
        Me.TDocScanEncol_Ruta.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(24, 110)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(167, 23)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "DocScanEncol_Ruta"
        '
        'PanelControl1
        '
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(4, 660)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1099, 32)
        Me.PanelControl1.TabIndex = 2
        '
        'FSW
        '
        Me.FSW.EnableRaisingEvents = True
        Me.FSW.SynchronizingObject = Me
        '
        'FrmValidarEncolado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1107, 696)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.Name = "FrmValidarEncolado"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Validación de encolado"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageProcesar.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageSetup.ResumeLayout(False)
        Me.XtraTabPageSetup.PerformLayout()
        CType(Me.TDocScanEncol_Filtro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDocScanEncol_Ruta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FSW, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEncolados As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BLotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFecha As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageProcesar As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageSetup As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridDocs As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TDocScanEncol_Ruta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FSW As IO.FileSystemWatcher
    Friend WithEvents BRehacerLista As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BProcesar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TDocScanEncol_Filtro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTextExtractor As DevExpress.XtraEditors.SimpleButton
End Class
