<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GDashboards = New DevExpress.XtraGrid.GridControl()
        Me.GVDashboards = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PBotones = New System.Windows.Forms.Panel()
        Me.BAbrir = New DevExpress.XtraEditors.SimpleButton()
        Me.PBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'GDashboards
        '
        Me.GDashboards.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GDashboards.MainView = Me.GVDashboards
        Me.GDashboards.Name = "GDashboards"
        Me.GDashboards.TabIndex = 0
        '
        'GVDashboards
        '
        Me.GVDashboards.GridControl = Me.GDashboards
        Me.GVDashboards.Name = "GVDashboards"
        Me.GVDashboards.OptionsBehavior.Editable = False
        '
        'PBotones
        '
        Me.PBotones.Controls.Add(Me.BAbrir)
        Me.PBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBotones.Name = "PBotones"
        Me.PBotones.Size = New System.Drawing.Size(600, 40)
        Me.PBotones.TabIndex = 1
        '
        'BAbrir
        '
        Me.BAbrir.Location = New System.Drawing.Point(8, 8)
        Me.BAbrir.Name = "BAbrir"
        Me.BAbrir.Size = New System.Drawing.Size(120, 25)
        Me.BAbrir.TabIndex = 0
        Me.BAbrir.Text = "Abrir"
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.GDashboards)
        Me.Controls.Add(Me.PBotones)
        Me.Name = "FMain"
        Me.Text = "ZalsaNia - Tableros de control"
        Me.PBotones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GDashboards As DevExpress.XtraGrid.GridControl
    Friend WithEvents GVDashboards As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PBotones As System.Windows.Forms.Panel
    Friend WithEvents BAbrir As DevExpress.XtraEditors.SimpleButton
End Class
