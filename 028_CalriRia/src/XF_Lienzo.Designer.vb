<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Lienzo
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Lienzo))
        Me.PanelIzq = New DevExpress.XtraEditors.PanelControl()
        Me.BGuardar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCopiar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCentrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BZoomMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.BZoomMas = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BBajar = New DevExpress.XtraEditors.SimpleButton()
        Me.BDer = New DevExpress.XtraEditors.SimpleButton()
        Me.BIzq = New DevExpress.XtraEditors.SimpleButton()
        Me.BSubir = New DevExpress.XtraEditors.SimpleButton()
        Me.BActualizar = New DevExpress.XtraEditors.SimpleButton()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.LL_Y = New DevExpress.XtraEditors.LabelControl()
        Me.L_Y = New DevExpress.XtraEditors.LabelControl()
        Me.LL_x = New DevExpress.XtraEditors.LabelControl()
        Me.L_X = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TBuscar = New DevExpress.XtraEditors.TextEdit()
        Me.PictLienzo = New DevExpress.XtraEditors.PictureEdit()
        CType(Me.PanelIzq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelIzq.SuspendLayout()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TBuscar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictLienzo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelIzq
        '
        Me.PanelIzq.Controls.Add(Me.BGuardar)
        Me.PanelIzq.Controls.Add(Me.BCopiar)
        Me.PanelIzq.Controls.Add(Me.BCentrar)
        Me.PanelIzq.Controls.Add(Me.BZoomMenos)
        Me.PanelIzq.Controls.Add(Me.BZoomMas)
        Me.PanelIzq.Controls.Add(Me.SimpleButton1)
        Me.PanelIzq.Controls.Add(Me.BBajar)
        Me.PanelIzq.Controls.Add(Me.BDer)
        Me.PanelIzq.Controls.Add(Me.BIzq)
        Me.PanelIzq.Controls.Add(Me.BSubir)
        Me.PanelIzq.Controls.Add(Me.BActualizar)
        Me.PanelIzq.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelIzq.Location = New System.Drawing.Point(0, 67)
        Me.PanelIzq.Name = "PanelIzq"
        Me.PanelIzq.Size = New System.Drawing.Size(83, 535)
        Me.PanelIzq.TabIndex = 1
        '
        'BGuardar
        '
        Me.BGuardar.ImageOptions.Image = CType(resources.GetObject("BGuardar.ImageOptions.Image"), System.Drawing.Image)
        Me.BGuardar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BGuardar.Location = New System.Drawing.Point(5, 431)
        Me.BGuardar.Name = "BGuardar"
        Me.BGuardar.Size = New System.Drawing.Size(72, 44)
        Me.BGuardar.TabIndex = 10
        Me.BGuardar.ToolTip = "Copiar"
        '
        'BCopiar
        '
        Me.BCopiar.ImageOptions.Image = CType(resources.GetObject("BCopiar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCopiar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BCopiar.Location = New System.Drawing.Point(6, 381)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.Size = New System.Drawing.Size(72, 44)
        Me.BCopiar.TabIndex = 9
        Me.BCopiar.ToolTip = "Copiar"
        '
        'BCentrar
        '
        Me.BCentrar.ImageOptions.Image = CType(resources.GetObject("BCentrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCentrar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BCentrar.Location = New System.Drawing.Point(6, 161)
        Me.BCentrar.Name = "BCentrar"
        Me.BCentrar.Size = New System.Drawing.Size(72, 44)
        Me.BCentrar.TabIndex = 8
        Me.BCentrar.ToolTip = "Centrar. Ajustar a la pantalla"
        '
        'BZoomMenos
        '
        Me.BZoomMenos.ImageOptions.Image = CType(resources.GetObject("BZoomMenos.ImageOptions.Image"), System.Drawing.Image)
        Me.BZoomMenos.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BZoomMenos.Location = New System.Drawing.Point(6, 311)
        Me.BZoomMenos.Name = "BZoomMenos"
        Me.BZoomMenos.Size = New System.Drawing.Size(72, 44)
        Me.BZoomMenos.TabIndex = 7
        Me.BZoomMenos.ToolTip = "Reducir"
        '
        'BZoomMas
        '
        Me.BZoomMas.ImageOptions.Image = CType(resources.GetObject("BZoomMas.ImageOptions.Image"), System.Drawing.Image)
        Me.BZoomMas.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BZoomMas.Location = New System.Drawing.Point(6, 261)
        Me.BZoomMas.Name = "BZoomMas"
        Me.BZoomMas.Size = New System.Drawing.Size(72, 44)
        Me.BZoomMas.TabIndex = 6
        Me.BZoomMas.ToolTip = "Ampliar"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Enabled = False
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SimpleButton1.Location = New System.Drawing.Point(6, 211)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(72, 44)
        Me.SimpleButton1.TabIndex = 5
        Me.SimpleButton1.ToolTip = "Desplazar"
        '
        'BBajar
        '
        Me.BBajar.ImageOptions.Image = CType(resources.GetObject("BBajar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBajar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BBajar.Location = New System.Drawing.Point(24, 117)
        Me.BBajar.Name = "BBajar"
        Me.BBajar.Size = New System.Drawing.Size(36, 23)
        Me.BBajar.TabIndex = 4
        Me.BBajar.ToolTip = "Desplazar"
        '
        'BDer
        '
        Me.BDer.ImageOptions.Image = CType(resources.GetObject("BDer.ImageOptions.Image"), System.Drawing.Image)
        Me.BDer.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BDer.Location = New System.Drawing.Point(42, 94)
        Me.BDer.Name = "BDer"
        Me.BDer.Size = New System.Drawing.Size(36, 23)
        Me.BDer.TabIndex = 3
        Me.BDer.ToolTip = "Desplazar"
        '
        'BIzq
        '
        Me.BIzq.ImageOptions.Image = CType(resources.GetObject("BIzq.ImageOptions.Image"), System.Drawing.Image)
        Me.BIzq.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BIzq.Location = New System.Drawing.Point(6, 94)
        Me.BIzq.Name = "BIzq"
        Me.BIzq.Size = New System.Drawing.Size(36, 23)
        Me.BIzq.TabIndex = 2
        Me.BIzq.ToolTip = "Desplazar"
        '
        'BSubir
        '
        Me.BSubir.ImageOptions.Image = CType(resources.GetObject("BSubir.ImageOptions.Image"), System.Drawing.Image)
        Me.BSubir.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BSubir.Location = New System.Drawing.Point(24, 71)
        Me.BSubir.Name = "BSubir"
        Me.BSubir.Size = New System.Drawing.Size(36, 23)
        Me.BSubir.TabIndex = 1
        Me.BSubir.ToolTip = "Desplazar"
        '
        'BActualizar
        '
        Me.BActualizar.ImageOptions.Image = CType(resources.GetObject("BActualizar.ImageOptions.Image"), System.Drawing.Image)
        Me.BActualizar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BActualizar.Location = New System.Drawing.Point(5, 9)
        Me.BActualizar.Name = "BActualizar"
        Me.BActualizar.Size = New System.Drawing.Size(72, 44)
        Me.BActualizar.TabIndex = 0
        Me.BActualizar.ToolTip = "(F5) Actualizar"
        '
        'LInfo
        '
        Me.LInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LInfo.Appearance.Options.UseFont = True
        Me.LInfo.Location = New System.Drawing.Point(559, 11)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(12, 16)
        Me.LInfo.TabIndex = 9
        Me.LInfo.Text = "..."
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.LL_Y)
        Me.PanelTop.Controls.Add(Me.L_Y)
        Me.PanelTop.Controls.Add(Me.LL_x)
        Me.PanelTop.Controls.Add(Me.L_X)
        Me.PanelTop.Controls.Add(Me.LabelControl1)
        Me.PanelTop.Controls.Add(Me.TBuscar)
        Me.PanelTop.Controls.Add(Me.LInfo)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(832, 67)
        Me.PanelTop.TabIndex = 10
        '
        'LL_Y
        '
        Me.LL_Y.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LL_Y.Appearance.Options.UseFont = True
        Me.LL_Y.Location = New System.Drawing.Point(264, 43)
        Me.LL_Y.Name = "LL_Y"
        Me.LL_Y.Size = New System.Drawing.Size(8, 16)
        Me.LL_Y.TabIndex = 15
        Me.LL_Y.Text = "Y"
        Me.LL_Y.Visible = False
        '
        'L_Y
        '
        Me.L_Y.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.L_Y.Appearance.Options.UseFont = True
        Me.L_Y.Location = New System.Drawing.Point(281, 44)
        Me.L_Y.Name = "L_Y"
        Me.L_Y.Size = New System.Drawing.Size(12, 16)
        Me.L_Y.TabIndex = 14
        Me.L_Y.Text = "..."
        Me.L_Y.Visible = False
        '
        'LL_x
        '
        Me.LL_x.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LL_x.Appearance.Options.UseFont = True
        Me.LL_x.Location = New System.Drawing.Point(89, 44)
        Me.LL_x.Name = "LL_x"
        Me.LL_x.Size = New System.Drawing.Size(8, 16)
        Me.LL_x.TabIndex = 13
        Me.LL_x.Text = "X"
        Me.LL_x.Visible = False
        '
        'L_X
        '
        Me.L_X.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.L_X.Appearance.Options.UseFont = True
        Me.L_X.Location = New System.Drawing.Point(107, 45)
        Me.L_X.Name = "L_X"
        Me.L_X.Size = New System.Drawing.Size(12, 16)
        Me.L_X.TabIndex = 12
        Me.L_X.Text = "..."
        Me.L_X.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Image = CType(resources.GetObject("LabelControl1.Appearance.Image"), System.Drawing.Image)
        Me.LabelControl1.Appearance.Options.UseImage = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 11)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "..."
        '
        'TBuscar
        '
        Me.TBuscar.Location = New System.Drawing.Point(50, 12)
        Me.TBuscar.Name = "TBuscar"
        Me.TBuscar.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TBuscar.Properties.Appearance.Options.UseFont = True
        Me.TBuscar.Size = New System.Drawing.Size(449, 26)
        Me.TBuscar.TabIndex = 10
        '
        'PictLienzo
        '
        Me.PictLienzo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictLienzo.Location = New System.Drawing.Point(83, 67)
        Me.PictLienzo.Name = "PictLienzo"
        Me.PictLienzo.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictLienzo.Size = New System.Drawing.Size(749, 535)
        Me.PictLienzo.TabIndex = 11
        '
        'XF_Lienzo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(832, 602)
        Me.Controls.Add(Me.PictLienzo)
        Me.Controls.Add(Me.PanelIzq)
        Me.Controls.Add(Me.PanelTop)
        Me.Name = "XF_Lienzo"
        CType(Me.PanelIzq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelIzq.ResumeLayout(False)
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TBuscar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictLienzo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelIzq As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCentrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BZoomMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BZoomMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBajar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BIzq As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSubir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BActualizar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TBuscar As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCopiar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BGuardar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LL_Y As DevExpress.XtraEditors.LabelControl
    Friend WithEvents L_Y As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LL_x As DevExpress.XtraEditors.LabelControl
    Friend WithEvents L_X As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictLienzo As DevExpress.XtraEditors.PictureEdit
End Class
