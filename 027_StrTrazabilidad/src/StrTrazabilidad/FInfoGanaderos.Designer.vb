Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FInfoGanaderos
    Inherits System.Windows.Forms.Form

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
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LCuentaAtras = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TIntervalo = New System.Windows.Forms.TextBox()
        Me.BRehacerLista = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.GridFin = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridPte = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BMas = New System.Windows.Forms.Button()
        Me.BMenos = New System.Windows.Forms.Button()
        Me.PanelTop.SuspendLayout()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.GridFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridPte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BMenos)
        Me.PanelTop.Controls.Add(Me.BMas)
        Me.PanelTop.Controls.Add(Me.Label4)
        Me.PanelTop.Controls.Add(Me.Label3)
        Me.PanelTop.Controls.Add(Me.LCuentaAtras)
        Me.PanelTop.Controls.Add(Me.Label2)
        Me.PanelTop.Controls.Add(Me.Label1)
        Me.PanelTop.Controls.Add(Me.TIntervalo)
        Me.PanelTop.Controls.Add(Me.BRehacerLista)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(764, 43)
        Me.PanelTop.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(493, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "http://www.vendor.example"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(484, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "StrTrazabilidad"
        '
        'LCuentaAtras
        '
        Me.LCuentaAtras.AutoSize = True
        Me.LCuentaAtras.Location = New System.Drawing.Point(370, 22)
        Me.LCuentaAtras.Name = "LCuentaAtras"
        Me.LCuentaAtras.Size = New System.Drawing.Size(16, 13)
        Me.LCuentaAtras.TabIndex = 5
        Me.LCuentaAtras.Text = "..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(370, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "segundos"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(153, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Actualizar automáticamente cada"
        '
        'TIntervalo
        '
        Me.TIntervalo.Location = New System.Drawing.Point(323, 5)
        Me.TIntervalo.Name = "TIntervalo"
        Me.TIntervalo.Size = New System.Drawing.Size(41, 20)
        Me.TIntervalo.TabIndex = 3
        Me.TIntervalo.Text = "60"
        '
        'BRehacerLista
        '
        Me.BRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.BRehacerLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRehacerLista.Location = New System.Drawing.Point(7, 3)
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.Size = New System.Drawing.Size(109, 37)
        Me.BRehacerLista.TabIndex = 2
        Me.BRehacerLista.Text = "(F5) Actualizar"
        Me.BRehacerLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRehacerLista.UseVisualStyleBackColor = True
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(681, 3)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(71, 37)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 60000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 43)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.GridFin)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GridPte)
        Me.SplitC.Panel2.Controls.Add(Me.Panel1)
        Me.SplitC.Size = New System.Drawing.Size(764, 444)
        Me.SplitC.SplitterDistance = 192
        Me.SplitC.TabIndex = 1
        '
        'GridFin
        '
        Me.GridFin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFin.Location = New System.Drawing.Point(0, 0)
        Me.GridFin.MainView = Me.GridView1
        Me.GridFin.Name = "GridFin"
        Me.GridFin.Size = New System.Drawing.Size(764, 192)
        Me.GridFin.TabIndex = 58
        Me.GridFin.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.GridControl = Me.GridFin
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'GridPte
        '
        Me.GridPte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPte.Location = New System.Drawing.Point(0, 10)
        Me.GridPte.MainView = Me.GridView2
        Me.GridPte.Name = "GridPte"
        Me.GridPte.Size = New System.Drawing.Size(764, 238)
        Me.GridPte.TabIndex = 59
        Me.GridPte.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.GridControl = Me.GridPte
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 10)
        Me.Panel1.TabIndex = 1
        '
        'BMas
        '
        Me.BMas.Location = New System.Drawing.Point(122, 3)
        Me.BMas.Name = "BMas"
        Me.BMas.Size = New System.Drawing.Size(25, 20)
        Me.BMas.TabIndex = 8
        Me.BMas.Text = "+"
        Me.BMas.UseVisualStyleBackColor = True
        Me.BMas.Visible = False
        '
        'BMenos
        '
        Me.BMenos.Location = New System.Drawing.Point(122, 22)
        Me.BMenos.Name = "BMenos"
        Me.BMenos.Size = New System.Drawing.Size(25, 20)
        Me.BMenos.TabIndex = 9
        Me.BMenos.Text = "-"
        Me.BMenos.UseVisualStyleBackColor = True
        Me.BMenos.Visible = False
        '
        'FInfoGanaderos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(764, 487)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FInfoGanaderos"
        Me.Text = "Información de sacrificio"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.ResumeLayout(False)
        CType(Me.GridFin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridPte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As Panel
    Friend WithEvents BRehacerLista As Button
    Friend WithEvents BCerrar As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents LCuentaAtras As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TIntervalo As TextBox
    Friend WithEvents Timer2 As Timer
    Friend WithEvents SplitC As SplitContainer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents GridFin As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridPte As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents BMenos As Button
    Friend WithEvents BMas As Button
End Class
End Namespace
