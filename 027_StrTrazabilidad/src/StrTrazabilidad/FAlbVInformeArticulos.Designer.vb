Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbVInformeArticulos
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RellenaListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroSqlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdiciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.LV = New System.Windows.Forms.ListView()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaToolStripMenuItem, Me.EdiciónToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(639, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListaToolStripMenuItem
        '
        Me.ListaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RellenaListaMenuItem, Me.FiltroSqlMenuItem, Me.ToolStripSeparator1, Me.CerrarMenuItem})
        Me.ListaToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ListaToolStripMenuItem.Text = "Lista"
        '
        'RellenaListaMenuItem
        '
        Me.RellenaListaMenuItem.Name = "RellenaListaMenuItem"
        Me.RellenaListaMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.RellenaListaMenuItem.Text = "Rellena lista"
        '
        'FiltroSqlMenuItem
        '
        Me.FiltroSqlMenuItem.Name = "FiltroSqlMenuItem"
        Me.FiltroSqlMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.FiltroSqlMenuItem.Text = "Filtro SQL"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(154, 6)
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CerrarMenuItem.Text = "Cerrar pantalla"
        '
        'EdiciónToolStripMenuItem
        '
        Me.EdiciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarListadoToolStripMenuItem})
        Me.EdiciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.EdiciónToolStripMenuItem.Name = "EdiciónToolStripMenuItem"
        Me.EdiciónToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.EdiciónToolStripMenuItem.Text = "Edición"
        '
        'CopiarListadoToolStripMenuItem
        '
        Me.CopiarListadoToolStripMenuItem.Name = "CopiarListadoToolStripMenuItem"
        Me.CopiarListadoToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CopiarListadoToolStripMenuItem.Text = "Copiar listado"
        '
        'TV
        '
        Me.TV.Dock = System.Windows.Forms.DockStyle.Top
        Me.TV.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV.HideSelection = False
        Me.TV.Indent = 21
        Me.TV.Location = New System.Drawing.Point(0, 24)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(639, 339)
        Me.TV.TabIndex = 1
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 363)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(639, 3)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'LV
        '
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 366)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(639, 178)
        Me.LV.TabIndex = 4
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'FAlbVInformeArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 544)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FAlbVInformeArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Informe de ventas por artículos"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ListaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RellenaListaMenuItem As ToolStripMenuItem
    Friend WithEvents FiltroSqlMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents CerrarMenuItem As ToolStripMenuItem
    Friend WithEvents TV As TreeView
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents LV As ListView
    Friend WithEvents EdiciónToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopiarListadoToolStripMenuItem As ToolStripMenuItem
End Class
End Namespace
