<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFormularioTab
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
        Me.components = New System.ComponentModel.Container()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.B6 = New DevExpress.XtraEditors.SimpleButton()
        Me.B5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B4 = New DevExpress.XtraEditors.SimpleButton()
        Me.B3 = New DevExpress.XtraEditors.SimpleButton()
        Me.B2 = New DevExpress.XtraEditors.SimpleButton()
        Me.B1 = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BCerrar)
        Me.PanelControl1.Controls.Add(Me.B6)
        Me.PanelControl1.Controls.Add(Me.B5)
        Me.PanelControl1.Controls.Add(Me.B4)
        Me.PanelControl1.Controls.Add(Me.B3)
        Me.PanelControl1.Controls.Add(Me.B2)
        Me.PanelControl1.Controls.Add(Me.B1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(112, 573)
        Me.PanelControl1.TabIndex = 0
        Me.PanelControl1.Visible = False
        '
        'BCerrar
        '
        Me.BCerrar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter4
        Me.BCerrar.Location = New System.Drawing.Point(5, 505)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(102, 63)
        Me.BCerrar.TabIndex = 6
        Me.BCerrar.Text = "Cerrar"
        '
        'B6
        '
        Me.B6.Location = New System.Drawing.Point(5, 352)
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(102, 63)
        Me.B6.TabIndex = 5
        Me.B6.Text = "B6"
        '
        'B5
        '
        Me.B5.Location = New System.Drawing.Point(5, 283)
        Me.B5.Name = "B5"
        Me.B5.Size = New System.Drawing.Size(102, 63)
        Me.B5.TabIndex = 4
        Me.B5.Text = "B5"
        '
        'B4
        '
        Me.B4.Location = New System.Drawing.Point(5, 214)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(102, 63)
        Me.B4.TabIndex = 3
        Me.B4.Text = "B4"
        '
        'B3
        '
        Me.B3.Location = New System.Drawing.Point(5, 145)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(102, 63)
        Me.B3.TabIndex = 2
        Me.B3.Text = "B3"
        '
        'B2
        '
        Me.B2.Location = New System.Drawing.Point(5, 76)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(102, 63)
        Me.B2.TabIndex = 1
        Me.B2.Text = "B2"
        '
        'B1
        '
        Me.B1.Location = New System.Drawing.Point(5, 7)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(102, 63)
        Me.B1.TabIndex = 0
        Me.B1.Text = "B1"
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabbedMdiManager1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.XtraTabbedMdiManager1.AppearancePage.HeaderActive.Options.UseFont = True
        Me.XtraTabbedMdiManager1.MdiParent = Me
        '
        'FrmFormularioTab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 573)
        Me.Controls.Add(Me.PanelControl1)
        Me.IsMdiContainer = True
        Me.Name = "FrmFormularioTab"
        Me.Text = "OPERACIONES"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B1 As DevExpress.XtraEditors.SimpleButton
End Class
