Imports System.Windows.Forms

Partial Class FSchema
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Public WithEvents L1 As System.Windows.Forms.ListBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Propiedades As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_AbrirTabla As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_MostrarTablas As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cerrar As ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_AbrirTabla = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Propiedades = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_MostrarTablas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.L1 = New System.Windows.Forms.ListBox()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TV
        '
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.Location = New System.Drawing.Point(0, 0)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(367, 496)
        Me.TV.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ToolStrip1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(799, 30)
        Me.Panel1.TabIndex = 7
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.ToolStripSeparator1, Me.TSB_AbrirTabla, Me.ToolStripSeparator3, Me.TSB_Propiedades, Me.ToolStripSeparator4, Me.TSB_MostrarTablas, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(799, 25)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Resources.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_AbrirTabla
        '
        Me.TSB_AbrirTabla.Enabled = False
        Me.TSB_AbrirTabla.Image = My.Resources.Resources.openHS
        Me.TSB_AbrirTabla.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AbrirTabla.Name = "TSB_AbrirTabla"
        Me.TSB_AbrirTabla.Size = New System.Drawing.Size(82, 22)
        Me.TSB_AbrirTabla.Text = "Abrir tabla"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Propiedades
        '
        Me.TSB_Propiedades.Enabled = False
        Me.TSB_Propiedades.Image = My.Resources.Resources.PropertiesHS
        Me.TSB_Propiedades.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Propiedades.Name = "TSB_Propiedades"
        Me.TSB_Propiedades.Size = New System.Drawing.Size(92, 22)
        Me.TSB_Propiedades.Text = "Propiedades"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_MostrarTablas
        '
        Me.TSB_MostrarTablas.Image = My.Resources.Resources.CascadeWindowsHS
        Me.TSB_MostrarTablas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MostrarTablas.Name = "TSB_MostrarTablas"
        Me.TSB_MostrarTablas.Size = New System.Drawing.Size(102, 22)
        Me.TSB_MostrarTablas.Text = "Mostrar tablas"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TV)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 30)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(367, 496)
        Me.Panel2.TabIndex = 8
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(367, 30)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(6, 496)
        Me.Splitter1.TabIndex = 9
        Me.Splitter1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.L1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(373, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(426, 496)
        Me.Panel3.TabIndex = 10
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.SystemColors.Window
        Me.L1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.ItemHeight = 14
        Me.L1.Location = New System.Drawing.Point(0, 0)
        Me.L1.Name = "L1"
        Me.L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L1.Size = New System.Drawing.Size(426, 496)
        Me.L1.TabIndex = 2
        '
        'FSchema
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(799, 526)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(5, 29)
        Me.MinimizeBox = False
        Me.Name = "FSchema"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SCHEMA"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
