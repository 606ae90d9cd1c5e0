Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_ClasificadorArchivos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_ClasificadorArchivos))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LTipo = New DevExpress.XtraEditors.LabelControl()
        Me.BDetener = New DevExpress.XtraEditors.SimpleButton()
        Me.BIniciar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelArchivos = New DevExpress.XtraEditors.PanelControl()
        Me.BRutaArchivos = New DevExpress.XtraEditors.SimpleButton()
        Me.TFiltro = New DevExpress.XtraEditors.TextEdit()
        Me.LFiltro = New DevExpress.XtraEditors.LabelControl()
        Me.TRutaArchivos = New DevExpress.XtraEditors.TextEdit()
        Me.LRutaArchivos = New DevExpress.XtraEditors.LabelControl()
        Me.ListaLog = New System.Windows.Forms.ListBox()
        Me.PanelLog = New DevExpress.XtraEditors.PanelControl()
        Me.BCopiarLog = New DevExpress.XtraEditors.SimpleButton()
        Me.BBorrarLog = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelArchivos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelArchivos.SuspendLayout()
        CType(Me.TFiltro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TRutaArchivos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LTipo)
        Me.PanelControl1.Controls.Add(Me.BDetener)
        Me.PanelControl1.Controls.Add(Me.BIniciar)
        Me.PanelControl1.Controls.Add(Me.BCerrar)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(688, 74)
        Me.PanelControl1.TabIndex = 0
        '
        'LTipo
        '
        Me.LTipo.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LTipo.Appearance.Options.UseFont = True
        Me.LTipo.Location = New System.Drawing.Point(301, 27)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.Size = New System.Drawing.Size(15, 18)
        Me.LTipo.TabIndex = 5
        Me.LTipo.Text = "..."
        '
        'BDetener
        '
        Me.BDetener.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BDetener.Appearance.Options.UseFont = True
        Me.BDetener.ImageOptions.Image = CType(resources.GetObject("BDetener.ImageOptions.Image"), System.Drawing.Image)
        Me.BDetener.Location = New System.Drawing.Point(23, 12)
        Me.BDetener.Name = "BDetener"
        Me.BDetener.Size = New System.Drawing.Size(164, 48)
        Me.BDetener.TabIndex = 4
        Me.BDetener.Text = "(F3) &Detener"
        Me.BDetener.Visible = False
        '
        'BIniciar
        '
        Me.BIniciar.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BIniciar.Appearance.Options.UseFont = True
        Me.BIniciar.ImageOptions.Image = CType(resources.GetObject("BIniciar.ImageOptions.Image"), System.Drawing.Image)
        Me.BIniciar.Location = New System.Drawing.Point(23, 12)
        Me.BIniciar.Name = "BIniciar"
        Me.BIniciar.Size = New System.Drawing.Size(244, 48)
        Me.BIniciar.TabIndex = 3
        Me.BIniciar.Text = "(F3) &Iniciar lecturas"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.Image = CType(resources.GetObject("BCerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCerrar.Location = New System.Drawing.Point(499, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(177, 48)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "(F11)  CERRAR"
        '
        'PanelArchivos
        '
        Me.PanelArchivos.Controls.Add(Me.BRutaArchivos)
        Me.PanelArchivos.Controls.Add(Me.TFiltro)
        Me.PanelArchivos.Controls.Add(Me.LFiltro)
        Me.PanelArchivos.Controls.Add(Me.TRutaArchivos)
        Me.PanelArchivos.Controls.Add(Me.LRutaArchivos)
        Me.PanelArchivos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelArchivos.Location = New System.Drawing.Point(0, 74)
        Me.PanelArchivos.Name = "PanelArchivos"
        Me.PanelArchivos.Size = New System.Drawing.Size(688, 96)
        Me.PanelArchivos.TabIndex = 1
        '
        'BRutaArchivos
        '
        Me.BRutaArchivos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRutaArchivos.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BRutaArchivos.Appearance.Options.UseFont = True
        Me.BRutaArchivos.Location = New System.Drawing.Point(603, 13)
        Me.BRutaArchivos.Name = "BRutaArchivos"
        Me.BRutaArchivos.Size = New System.Drawing.Size(73, 48)
        Me.BRutaArchivos.TabIndex = 4
        Me.BRutaArchivos.Text = "..."
        '
        'TFiltro
        '
        Me.TFiltro.Location = New System.Drawing.Point(192, 55)
        Me.TFiltro.Name = "TFiltro"
        Me.TFiltro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.TFiltro.Properties.Appearance.Options.UseFont = True
        Me.TFiltro.Size = New System.Drawing.Size(119, 24)
        Me.TFiltro.TabIndex = 3
        '
        'LFiltro
        '
        Me.LFiltro.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LFiltro.Appearance.Options.UseFont = True
        Me.LFiltro.Location = New System.Drawing.Point(133, 58)
        Me.LFiltro.Name = "LFiltro"
        Me.LFiltro.Size = New System.Drawing.Size(41, 18)
        Me.LFiltro.TabIndex = 2
        Me.LFiltro.Text = "Filtro"
        '
        'TRutaArchivos
        '
        Me.TRutaArchivos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRutaArchivos.Location = New System.Drawing.Point(192, 25)
        Me.TRutaArchivos.Name = "TRutaArchivos"
        Me.TRutaArchivos.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.TRutaArchivos.Properties.Appearance.Options.UseFont = True
        Me.TRutaArchivos.Size = New System.Drawing.Size(405, 24)
        Me.TRutaArchivos.TabIndex = 1
        '
        'LRutaArchivos
        '
        Me.LRutaArchivos.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LRutaArchivos.Appearance.Options.UseFont = True
        Me.LRutaArchivos.Location = New System.Drawing.Point(23, 28)
        Me.LRutaArchivos.Name = "LRutaArchivos"
        Me.LRutaArchivos.Size = New System.Drawing.Size(151, 18)
        Me.LRutaArchivos.TabIndex = 0
        Me.LRutaArchivos.Text = "Ruta de los archivos"
        '
        'ListaLog
        '
        Me.ListaLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaLog.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListaLog.FormattingEnabled = True
        Me.ListaLog.HorizontalScrollbar = True
        Me.ListaLog.ItemHeight = 17
        Me.ListaLog.Location = New System.Drawing.Point(0, 244)
        Me.ListaLog.Name = "ListaLog"
        Me.ListaLog.ScrollAlwaysVisible = True
        Me.ListaLog.Size = New System.Drawing.Size(688, 236)
        Me.ListaLog.TabIndex = 2
        '
        'PanelLog
        '
        Me.PanelLog.Controls.Add(Me.BCopiarLog)
        Me.PanelLog.Controls.Add(Me.BBorrarLog)
        Me.PanelLog.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelLog.Location = New System.Drawing.Point(0, 170)
        Me.PanelLog.Name = "PanelLog"
        Me.PanelLog.Size = New System.Drawing.Size(688, 74)
        Me.PanelLog.TabIndex = 3
        '
        'BCopiarLog
        '
        Me.BCopiarLog.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BCopiarLog.Appearance.Options.UseFont = True
        Me.BCopiarLog.ImageOptions.Image = CType(resources.GetObject("BCopiarLog.ImageOptions.Image"), System.Drawing.Image)
        Me.BCopiarLog.Location = New System.Drawing.Point(193, 12)
        Me.BCopiarLog.Name = "BCopiarLog"
        Me.BCopiarLog.Size = New System.Drawing.Size(164, 48)
        Me.BCopiarLog.TabIndex = 4
        Me.BCopiarLog.Text = "&Copiar LOG"
        '
        'BBorrarLog
        '
        Me.BBorrarLog.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BBorrarLog.Appearance.Options.UseFont = True
        Me.BBorrarLog.ImageOptions.Image = CType(resources.GetObject("BBorrarLog.ImageOptions.Image"), System.Drawing.Image)
        Me.BBorrarLog.Location = New System.Drawing.Point(23, 12)
        Me.BBorrarLog.Name = "BBorrarLog"
        Me.BBorrarLog.Size = New System.Drawing.Size(164, 48)
        Me.BBorrarLog.TabIndex = 3
        Me.BBorrarLog.Text = "&Borrar LOG"
        '
        'XF_ClasificadorArchivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(688, 480)
        Me.Controls.Add(Me.ListaLog)
        Me.Controls.Add(Me.PanelLog)
        Me.Controls.Add(Me.PanelArchivos)
        Me.Controls.Add(Me.PanelControl1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "XF_ClasificadorArchivos"
        Me.Text = "Clasificador: Conexión por archivos"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.PanelArchivos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelArchivos.ResumeLayout(False)
        Me.PanelArchivos.PerformLayout()
        CType(Me.TFiltro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TRutaArchivos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelLog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDetener As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BIniciar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelArchivos As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BRutaArchivos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFiltro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LFiltro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TRutaArchivos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LRutaArchivos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ListaLog As System.Windows.Forms.ListBox
    Friend WithEvents PanelLog As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCopiarLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBorrarLog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LTipo As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
