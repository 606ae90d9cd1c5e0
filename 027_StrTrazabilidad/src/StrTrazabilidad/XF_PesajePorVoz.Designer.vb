Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_PesajePorVoz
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
        Me.BIniciarVoz = New DevExpress.XtraEditors.SimpleButton()
        Me.BBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.ChRistra = New DevExpress.XtraEditors.CheckEdit()
        Me.ListLog = New DevExpress.XtraEditors.ListBoxControl()
        Me.TComando = New DevExpress.XtraEditors.TextEdit()
        Me.LComando = New DevExpress.XtraEditors.LabelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PictVoz = New DevExpress.XtraEditors.PictureEdit()
        Me.PanelCentral = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutArticulos = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlArticulosGroupRoot = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutTipos = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlTiposGroupRoot = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ChRepetir = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.ChRistra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TComando.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictVoz.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelCentral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCentral.SuspendLayout()
        CType(Me.LayoutArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlArticulosGroupRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutTipos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlTiposGroupRoot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChRepetir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTop.Appearance.Options.UseBackColor = True
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.ChRepetir)
        Me.PanelTop.Controls.Add(Me.BIniciarVoz)
        Me.PanelTop.Controls.Add(Me.BBorrar)
        Me.PanelTop.Controls.Add(Me.ChRistra)
        Me.PanelTop.Controls.Add(Me.ListLog)
        Me.PanelTop.Controls.Add(Me.TComando)
        Me.PanelTop.Controls.Add(Me.LComando)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.PictVoz)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(722, 139)
        Me.PanelTop.TabIndex = 0
        '
        'BIniciarVoz
        '
        Me.BIniciarVoz.Appearance.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.BIniciarVoz.Appearance.Options.UseFont = True
        Me.BIniciarVoz.Location = New System.Drawing.Point(99, 8)
        Me.BIniciarVoz.Name = "BIniciarVoz"
        Me.BIniciarVoz.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.BIniciarVoz.Size = New System.Drawing.Size(249, 41)
        Me.BIniciarVoz.TabIndex = 11
        Me.BIniciarVoz.Text = "INICIAR CONTROL POR VOZ"
        '
        'BBorrar
        '
        Me.BBorrar.Appearance.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.BBorrar.Appearance.Options.UseFont = True
        Me.BBorrar.Location = New System.Drawing.Point(238, 68)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.BBorrar.Size = New System.Drawing.Size(110, 50)
        Me.BBorrar.TabIndex = 10
        Me.BBorrar.Text = "BORRAR"
        '
        'ChRistra
        '
        Me.ChRistra.Location = New System.Drawing.Point(99, 81)
        Me.ChRistra.Name = "ChRistra"
        Me.ChRistra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChRistra.Properties.Appearance.Options.UseFont = True
        Me.ChRistra.Properties.Caption = "RISTRA"
        Me.ChRistra.Size = New System.Drawing.Size(120, 23)
        Me.ChRistra.TabIndex = 9
        '
        'ListLog
        '
        Me.ListLog.Appearance.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListLog.Appearance.Options.UseFont = True
        Me.ListLog.Location = New System.Drawing.Point(477, 5)
        Me.ListLog.Name = "ListLog"
        Me.ListLog.Size = New System.Drawing.Size(249, 128)
        Me.ListLog.TabIndex = 3
        '
        'TComando
        '
        Me.TComando.Location = New System.Drawing.Point(99, 9)
        Me.TComando.Name = "TComando"
        Me.TComando.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.TComando.Properties.Appearance.Options.UseFont = True
        Me.TComando.Size = New System.Drawing.Size(249, 40)
        Me.TComando.TabIndex = 7
        '
        'LComando
        '
        Me.LComando.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LComando.Appearance.Options.UseFont = True
        Me.LComando.Location = New System.Drawing.Point(17, 20)
        Me.LComando.Name = "LComando"
        Me.LComando.Size = New System.Drawing.Size(68, 19)
        Me.LComando.TabIndex = 6
        Me.LComando.Text = "Comando"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.Location = New System.Drawing.Point(570, 5)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.BCerrar.Size = New System.Drawing.Size(147, 128)
        Me.BCerrar.TabIndex = 5
        Me.BCerrar.Text = "&CERRAR"
        '
        'PictVoz
        '
        Me.PictVoz.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictVoz.EditValue = My.Resources.Imagenes.SpeakNow
        Me.PictVoz.Location = New System.Drawing.Point(354, 5)
        Me.PictVoz.Name = "PictVoz"
        Me.PictVoz.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PictVoz.Properties.Appearance.Options.UseBackColor = True
        Me.PictVoz.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictVoz.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictVoz.Size = New System.Drawing.Size(52, 54)
        Me.PictVoz.TabIndex = 8
        Me.PictVoz.Visible = False
        '
        'PanelCentral
        '
        Me.PanelCentral.Controls.Add(Me.LayoutArticulos)
        Me.PanelCentral.Controls.Add(Me.LayoutTipos)
        Me.PanelCentral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelCentral.Location = New System.Drawing.Point(0, 139)
        Me.PanelCentral.Name = "PanelCentral"
        Me.PanelCentral.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.PanelCentral.Size = New System.Drawing.Size(722, 280)
        Me.PanelCentral.TabIndex = 2
        '
        'LayoutArticulos
        '
        Me.LayoutArticulos.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.LayoutArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutArticulos.Location = New System.Drawing.Point(7, 139)
        Me.LayoutArticulos.Name = "LayoutArticulos"
        Me.LayoutArticulos.Root = Me.LayoutControlArticulosGroupRoot
        Me.LayoutArticulos.Size = New System.Drawing.Size(708, 134)
        Me.LayoutArticulos.TabIndex = 0
        '
        'LayoutControlArticulosGroupRoot
        '
        Me.LayoutControlArticulosGroupRoot.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlArticulosGroupRoot.GroupBordersVisible = False
        Me.LayoutControlArticulosGroupRoot.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlArticulosGroupRoot.Name = "LayoutControlArticulosGroupRoot"
        Me.LayoutControlArticulosGroupRoot.Size = New System.Drawing.Size(708, 134)
        Me.LayoutControlArticulosGroupRoot.TextVisible = False
        '
        'LayoutTipos
        '
        Me.LayoutTipos.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutTipos.Location = New System.Drawing.Point(7, 7)
        Me.LayoutTipos.Name = "LayoutTipos"
        Me.LayoutTipos.Padding = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.LayoutTipos.Root = Me.LayoutControlTiposGroupRoot
        Me.LayoutTipos.Size = New System.Drawing.Size(708, 132)
        Me.LayoutTipos.TabIndex = 1
        Me.LayoutTipos.Text = "LayoutControl1"
        '
        'LayoutControlTiposGroupRoot
        '
        Me.LayoutControlTiposGroupRoot.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlTiposGroupRoot.GroupBordersVisible = False
        Me.LayoutControlTiposGroupRoot.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlTiposGroupRoot.Name = "Root"
        Me.LayoutControlTiposGroupRoot.Size = New System.Drawing.Size(708, 132)
        Me.LayoutControlTiposGroupRoot.TextVisible = False
        '
        'ChRepetir
        '
        Me.ChRepetir.Location = New System.Drawing.Point(365, 81)
        Me.ChRepetir.Name = "ChRepetir"
        Me.ChRepetir.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChRepetir.Properties.Appearance.Options.UseFont = True
        Me.ChRepetir.Properties.Caption = "REPETIR"
        Me.ChRepetir.Size = New System.Drawing.Size(95, 23)
        Me.ChRepetir.TabIndex = 12
        '
        'XF_PesajePorVoz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(722, 419)
        Me.Controls.Add(Me.PanelCentral)
        Me.Controls.Add(Me.PanelTop)
        Me.Name = "XF_PesajePorVoz"
        Me.Text = "Pesaje por voz"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.ChRistra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TComando.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictVoz.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelCentral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCentral.ResumeLayout(False)
        CType(Me.LayoutArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlArticulosGroupRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutTipos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlTiposGroupRoot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChRepetir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TComando As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LComando As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelCentral As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutArticulos As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlArticulosGroupRoot As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ListLog As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents PictVoz As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LayoutTipos As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlTiposGroupRoot As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ChRistra As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BIniciarVoz As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChRepetir As DevExpress.XtraEditors.CheckEdit
End Class
End Namespace
