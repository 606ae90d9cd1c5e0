<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmBuscador
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.TBuscar = New DevExpress.XtraEditors.SearchControl()
        Me.LObjeto = New DevExpress.XtraEditors.LabelControl()
        Me.TimerBuscar = New System.Windows.Forms.Timer(Me.components)
        Me.GridBuscar = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControles = New DevExpress.XtraEditors.PanelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TBuscar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridBuscar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TBuscar)
        Me.PanelTop.Controls.Add(Me.LObjeto)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(904, 66)
        Me.PanelTop.TabIndex = 0
        '
        'TBuscar
        '
        Me.TBuscar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBuscar.Location = New System.Drawing.Point(108, 21)
        Me.TBuscar.Name = "TBuscar"
        Me.TBuscar.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TBuscar.Properties.Appearance.Options.UseFont = True
        Me.TBuscar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.TBuscar.Size = New System.Drawing.Size(773, 26)
        Me.TBuscar.TabIndex = 1
        '
        'LObjeto
        '
        Me.LObjeto.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LObjeto.Appearance.Options.UseFont = True
        Me.LObjeto.Location = New System.Drawing.Point(17, 24)
        Me.LObjeto.Name = "LObjeto"
        Me.LObjeto.Size = New System.Drawing.Size(30, 19)
        Me.LObjeto.TabIndex = 0
        Me.LObjeto.Text = "STR"
        '
        'TimerBuscar
        '
        Me.TimerBuscar.Interval = 500
        '
        'GridBuscar
        '
        Me.GridBuscar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridBuscar.Location = New System.Drawing.Point(0, 104)
        Me.GridBuscar.MainView = Me.GridView1
        Me.GridBuscar.Name = "GridBuscar"
        Me.GridBuscar.Size = New System.Drawing.Size(904, 509)
        Me.GridBuscar.TabIndex = 2
        Me.GridBuscar.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridBuscar
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelControles
        '
        Me.PanelControles.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControles.Location = New System.Drawing.Point(0, 66)
        Me.PanelControles.Name = "PanelControles"
        Me.PanelControles.Size = New System.Drawing.Size(904, 38)
        Me.PanelControles.TabIndex = 3
        '
        'FrmBuscador
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(904, 613)
        Me.Controls.Add(Me.GridBuscar)
        Me.Controls.Add(Me.PanelControles)
        Me.Controls.Add(Me.PanelTop)
        Me.Name = "FrmBuscador"
        Me.Tag = "Buscar"
        Me.Text = "Buscador"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TBuscar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridBuscar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TBuscar As DevExpress.XtraEditors.SearchControl
    Friend WithEvents LObjeto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TimerBuscar As Timer
    Friend WithEvents GridBuscar As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControles As DevExpress.XtraEditors.PanelControl
End Class
