<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOpLectorPaletizadoAutomatico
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
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.TId = New DevExpress.XtraEditors.TextEdit()
        Me.LId = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.TFormato = New DevExpress.XtraEditors.TextEdit()
        Me.LFormato = New DevExpress.XtraEditors.LabelControl()
        Me.LNumeroTotal = New DevExpress.XtraEditors.LabelControl()
        Me.LDe = New DevExpress.XtraEditors.LabelControl()
        Me.LNumero = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TFormato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.TId)
        Me.PanelTop.Controls.Add(Me.LId)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(759, 66)
        Me.PanelTop.TabIndex = 0
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter10
        Me.BCerrar.Location = New System.Drawing.Point(565, 5)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(182, 56)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "(F11) Cerrar"
        '
        'TId
        '
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.Location = New System.Drawing.Point(82, 14)
        Me.TId.Name = "TId"
        Me.TId.Properties.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.TId.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.TId.Properties.Appearance.Options.UseBackColor = True
        Me.TId.Properties.Appearance.Options.UseFont = True
        Me.TId.Size = New System.Drawing.Size(433, 40)
        Me.TId.TabIndex = 1
        '
        'LId
        '
        Me.LId.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.LId.Appearance.Options.UseFont = True
        Me.LId.Location = New System.Drawing.Point(25, 17)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(28, 33)
        Me.LId.TabIndex = 0
        Me.LId.Text = "ID"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.TFormato)
        Me.PanelControl1.Controls.Add(Me.LFormato)
        Me.PanelControl1.Controls.Add(Me.LNumeroTotal)
        Me.PanelControl1.Controls.Add(Me.LDe)
        Me.PanelControl1.Controls.Add(Me.LNumero)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 66)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(759, 87)
        Me.PanelControl1.TabIndex = 2
        '
        'TFormato
        '
        Me.TFormato.Location = New System.Drawing.Point(565, 35)
        Me.TFormato.Name = "TFormato"
        Me.TFormato.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TFormato.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.TFormato.Properties.Appearance.Options.UseBackColor = True
        Me.TFormato.Properties.Appearance.Options.UseFont = True
        Me.TFormato.Size = New System.Drawing.Size(182, 40)
        Me.TFormato.TabIndex = 5
        '
        'LFormato
        '
        Me.LFormato.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.LFormato.Appearance.Options.UseFont = True
        Me.LFormato.Location = New System.Drawing.Point(565, 6)
        Me.LFormato.Name = "LFormato"
        Me.LFormato.Size = New System.Drawing.Size(182, 24)
        Me.LFormato.TabIndex = 4
        Me.LFormato.Text = "Formato de etiqueta"
        '
        'LNumeroTotal
        '
        Me.LNumeroTotal.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LNumeroTotal.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.LNumeroTotal.Appearance.Options.UseBackColor = True
        Me.LNumeroTotal.Appearance.Options.UseFont = True
        Me.LNumeroTotal.Appearance.Options.UseTextOptions = True
        Me.LNumeroTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LNumeroTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNumeroTotal.Location = New System.Drawing.Point(256, 20)
        Me.LNumeroTotal.Name = "LNumeroTotal"
        Me.LNumeroTotal.Size = New System.Drawing.Size(109, 42)
        Me.LNumeroTotal.TabIndex = 3
        Me.LNumeroTotal.Text = "42"
        '
        'LDe
        '
        Me.LDe.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LDe.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.LDe.Appearance.Options.UseBackColor = True
        Me.LDe.Appearance.Options.UseFont = True
        Me.LDe.Appearance.Options.UseTextOptions = True
        Me.LDe.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LDe.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LDe.Location = New System.Drawing.Point(191, 20)
        Me.LDe.Name = "LDe"
        Me.LDe.Size = New System.Drawing.Size(65, 42)
        Me.LDe.TabIndex = 2
        Me.LDe.Text = "de"
        '
        'LNumero
        '
        Me.LNumero.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LNumero.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.LNumero.Appearance.Options.UseBackColor = True
        Me.LNumero.Appearance.Options.UseFont = True
        Me.LNumero.Appearance.Options.UseTextOptions = True
        Me.LNumero.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LNumero.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNumero.Location = New System.Drawing.Point(82, 20)
        Me.LNumero.Name = "LNumero"
        Me.LNumero.Size = New System.Drawing.Size(109, 42)
        Me.LNumero.TabIndex = 1
        Me.LNumero.Text = "1"
        '
        'FrmOpLectorPaletizadoAutomatico
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 153)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmOpLectorPaletizadoAutomatico"
        Me.Text = "Paletizado automático mediante lector"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TFormato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LNumeroTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LDe As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNumero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFormato As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LFormato As DevExpress.XtraEditors.LabelControl
End Class
