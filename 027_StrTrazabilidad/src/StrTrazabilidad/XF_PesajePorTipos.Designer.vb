Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_PesajePorTipos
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
        Me.LayoutTipos = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlTiposGroupRoot = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ChRistra = New DevExpress.XtraEditors.CheckEdit()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelCentral = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutArticulos = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlArticulosGroupRoot = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LPeso = New DevExpress.XtraEditors.LabelControl()
        Me.LParteLinea = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LFecha = New DevExpress.XtraEditors.LabelControl()
        Me.LCodArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LParte = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.LayoutTipos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlTiposGroupRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChRistra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelCentral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCentral.SuspendLayout()
        CType(Me.LayoutArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlArticulosGroupRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTop.Appearance.Options.UseBackColor = True
        Me.PanelTop.Controls.Add(Me.LayoutTipos)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 50)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelTop.Size = New System.Drawing.Size(835, 150)
        Me.PanelTop.TabIndex = 0
        '
        'LayoutTipos
        '
        Me.LayoutTipos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutTipos.Location = New System.Drawing.Point(7, 7)
        Me.LayoutTipos.Name = "LayoutTipos"
        Me.LayoutTipos.Padding = New System.Windows.Forms.Padding(5)
        Me.LayoutTipos.Root = Me.LayoutControlTiposGroupRoot
        Me.LayoutTipos.Size = New System.Drawing.Size(821, 136)
        Me.LayoutTipos.TabIndex = 0
        Me.LayoutTipos.Text = "LayoutControl1"
        '
        'LayoutControlTiposGroupRoot
        '
        Me.LayoutControlTiposGroupRoot.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlTiposGroupRoot.GroupBordersVisible = False
        Me.LayoutControlTiposGroupRoot.Name = "Root"
        Me.LayoutControlTiposGroupRoot.Size = New System.Drawing.Size(821, 136)
        Me.LayoutControlTiposGroupRoot.TextVisible = False
        '
        'ChRistra
        '
        Me.ChRistra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChRistra.Location = New System.Drawing.Point(498, 13)
        Me.ChRistra.Name = "ChRistra"
        Me.ChRistra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChRistra.Properties.Appearance.Options.UseFont = True
        Me.ChRistra.Properties.Caption = "RISTRA"
        Me.ChRistra.Size = New System.Drawing.Size(83, 23)
        Me.ChRistra.TabIndex = 5
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.Location = New System.Drawing.Point(681, 5)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Padding = New System.Windows.Forms.Padding(5)
        Me.BCerrar.Size = New System.Drawing.Size(147, 39)
        Me.BCerrar.TabIndex = 4
        Me.BCerrar.Text = "&CERRAR"
        '
        'PanelCentral
        '
        Me.PanelCentral.Controls.Add(Me.LayoutArticulos)
        Me.PanelCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCentral.Location = New System.Drawing.Point(0, 200)
        Me.PanelCentral.Name = "PanelCentral"
        Me.PanelCentral.Padding = New System.Windows.Forms.Padding(5)
        Me.PanelCentral.Size = New System.Drawing.Size(835, 261)
        Me.PanelCentral.TabIndex = 1
        '
        'LayoutArticulos
        '
        Me.LayoutArticulos.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LayoutArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutArticulos.Location = New System.Drawing.Point(7, 7)
        Me.LayoutArticulos.Name = "LayoutArticulos"
        Me.LayoutArticulos.Root = Me.LayoutControlArticulosGroupRoot
        Me.LayoutArticulos.Size = New System.Drawing.Size(821, 247)
        Me.LayoutArticulos.TabIndex = 0
        '
        'LayoutControlArticulosGroupRoot
        '
        Me.LayoutControlArticulosGroupRoot.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlArticulosGroupRoot.GroupBordersVisible = False
        Me.LayoutControlArticulosGroupRoot.Name = "LayoutControlArticulosGroupRoot"
        Me.LayoutControlArticulosGroupRoot.Size = New System.Drawing.Size(821, 247)
        Me.LayoutControlArticulosGroupRoot.TextVisible = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LPeso)
        Me.PanelControl1.Controls.Add(Me.LParteLinea)
        Me.PanelControl1.Controls.Add(Me.LNombreArticulo)
        Me.PanelControl1.Controls.Add(Me.LFecha)
        Me.PanelControl1.Controls.Add(Me.LCodArticulo)
        Me.PanelControl1.Controls.Add(Me.LParte)
        Me.PanelControl1.Controls.Add(Me.ChRistra)
        Me.PanelControl1.Controls.Add(Me.BCerrar)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(835, 50)
        Me.PanelControl1.TabIndex = 2
        '
        'LPeso
        '
        Me.LPeso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPeso.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPeso.Appearance.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LPeso.Appearance.Options.UseBackColor = True
        Me.LPeso.Appearance.Options.UseFont = True
        Me.LPeso.Appearance.Options.UseTextOptions = True
        Me.LPeso.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LPeso.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPeso.Location = New System.Drawing.Point(600, 5)
        Me.LPeso.Name = "LPeso"
        Me.LPeso.Size = New System.Drawing.Size(69, 39)
        Me.LPeso.TabIndex = 9
        Me.LPeso.Text = "12,99"
        '
        'LParteLinea
        '
        Me.LParteLinea.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.LParteLinea.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LParteLinea.Appearance.Options.UseFont = True
        Me.LParteLinea.Appearance.Options.UseForeColor = True
        Me.LParteLinea.Location = New System.Drawing.Point(98, 16)
        Me.LParteLinea.Name = "LParteLinea"
        Me.LParteLinea.Size = New System.Drawing.Size(24, 18)
        Me.LParteLinea.TabIndex = 7
        Me.LParteLinea.Text = "123"
        '
        'LNombreArticulo
        '
        Me.LNombreArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LNombreArticulo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LNombreArticulo.Appearance.Options.UseFont = True
        Me.LNombreArticulo.Appearance.Options.UseForeColor = True
        Me.LNombreArticulo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNombreArticulo.Location = New System.Drawing.Point(325, 5)
        Me.LNombreArticulo.Name = "LNombreArticulo"
        Me.LNombreArticulo.Size = New System.Drawing.Size(171, 40)
        Me.LNombreArticulo.TabIndex = 10
        Me.LNombreArticulo.Text = "TAPA PAD"
        '
        'LFecha
        '
        Me.LFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LFecha.Appearance.Options.UseFont = True
        Me.LFecha.Location = New System.Drawing.Point(138, 16)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(98, 18)
        Me.LFecha.TabIndex = 8
        Me.LFecha.Text = "12/12/2017"
        '
        'LCodArticulo
        '
        Me.LCodArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LCodArticulo.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LCodArticulo.Appearance.Options.UseFont = True
        Me.LCodArticulo.Appearance.Options.UseForeColor = True
        Me.LCodArticulo.Location = New System.Drawing.Point(256, 16)
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.Size = New System.Drawing.Size(50, 18)
        Me.LCodArticulo.TabIndex = 7
        Me.LCodArticulo.Text = "00317"
        '
        'LParte
        '
        Me.LParte.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.LParte.Appearance.Options.UseFont = True
        Me.LParte.Location = New System.Drawing.Point(12, 16)
        Me.LParte.Name = "LParte"
        Me.LParte.Size = New System.Drawing.Size(76, 18)
        Me.LParte.TabIndex = 6
        Me.LParte.Text = "PP-68435"
        '
        'XF_PesajePorTipos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(835, 461)
        Me.Controls.Add(Me.PanelCentral)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PanelControl1)
        Me.KeyPreview = True
        Me.Name = "XF_PesajePorTipos"
        Me.Text = "Pesaje por tipos de artículos"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.LayoutTipos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlTiposGroupRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChRistra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelCentral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCentral.ResumeLayout(False)
        CType(Me.LayoutArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlArticulosGroupRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutTipos As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlTiposGroupRoot As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelCentral As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutArticulos As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlArticulosGroupRoot As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ChRistra As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LNombreArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPeso As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LCodArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LParte As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LParteLinea As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
