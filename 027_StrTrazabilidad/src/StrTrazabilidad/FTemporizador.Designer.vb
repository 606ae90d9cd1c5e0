Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTemporizador
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(disposing)
        Catch ex As Exception
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTemporizador))
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuIcono = New System.Windows.Forms.ContextMenu()
        Me.MenuMostrarTemporizador = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuIniciar = New System.Windows.Forms.MenuItem()
        Me.MenuDetener = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuCerrar = New System.Windows.Forms.MenuItem()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.LNumCiclo = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TCiclo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RaDetener = New System.Windows.Forms.RadioButton()
        Me.RaIniciar = New System.Windows.Forms.RadioButton()
        Me.BMinimizar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.LUltimo = New System.Windows.Forms.Label()
        Me.LTarea = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LCiclos = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabLog = New System.Windows.Forms.TabPage()
        Me.ListLog = New DevExpress.XtraEditors.ListBoxControl()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIni = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyStop = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.NotifyWork = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip2 = New System.Windows.Forms.MenuStrip()
        Me.TareasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListadoLogMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Ayuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelTop.SuspendLayout()
        Me.PanelInf.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabLog.SuspendLayout()
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenu = Me.MenuIcono
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Temporizador"
        Me.NotifyIcon1.Visible = True
        '
        'MenuIcono
        '
        Me.MenuIcono.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuMostrarTemporizador, Me.MenuItem3, Me.MenuIniciar, Me.MenuDetener, Me.MenuItem1, Me.MenuCerrar})
        '
        'MenuMostrarTemporizador
        '
        Me.MenuMostrarTemporizador.Index = 0
        Me.MenuMostrarTemporizador.Text = "Mostrar temporizador"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        '
        'MenuIniciar
        '
        Me.MenuIniciar.Index = 2
        Me.MenuIniciar.Text = "Iniciar"
        '
        'MenuDetener
        '
        Me.MenuDetener.Index = 3
        Me.MenuDetener.Text = "Detener"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 4
        Me.MenuItem1.Text = "-"
        '
        'MenuCerrar
        '
        Me.MenuCerrar.Index = 5
        Me.MenuCerrar.Text = "Cerrar"
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.SystemColors.Control
        Me.PanelTop.Controls.Add(Me.LNumCiclo)
        Me.PanelTop.Controls.Add(Me.Label2)
        Me.PanelTop.Controls.Add(Me.TCiclo)
        Me.PanelTop.Controls.Add(Me.Label1)
        Me.PanelTop.Controls.Add(Me.RaDetener)
        Me.PanelTop.Controls.Add(Me.RaIniciar)
        Me.PanelTop.Controls.Add(Me.BMinimizar)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 28)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(785, 56)
        Me.PanelTop.TabIndex = 0
        '
        'LNumCiclo
        '
        Me.LNumCiclo.AutoSize = True
        Me.LNumCiclo.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNumCiclo.Location = New System.Drawing.Point(158, 16)
        Me.LNumCiclo.Name = "LNumCiclo"
        Me.LNumCiclo.Size = New System.Drawing.Size(19, 26)
        Me.LNumCiclo.TabIndex = 6
        Me.LNumCiclo.Text = "."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(344, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "segundos"
        '
        'TCiclo
        '
        Me.TCiclo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCiclo.Location = New System.Drawing.Point(276, 17)
        Me.TCiclo.Name = "TCiclo"
        Me.TCiclo.Size = New System.Drawing.Size(64, 20)
        Me.TCiclo.TabIndex = 0
        Me.TCiclo.Text = "60"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(201, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Tiempo/ciclo"
        '
        'RaDetener
        '
        Me.RaDetener.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaDetener.BackColor = System.Drawing.SystemColors.Control
        Me.RaDetener.Checked = True
        Me.RaDetener.Image = CType(resources.GetObject("RaDetener.Image"), System.Drawing.Image)
        Me.RaDetener.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RaDetener.Location = New System.Drawing.Point(80, 8)
        Me.RaDetener.Name = "RaDetener"
        Me.RaDetener.Size = New System.Drawing.Size(72, 40)
        Me.RaDetener.TabIndex = 3
        Me.RaDetener.TabStop = True
        Me.RaDetener.Text = "Detener"
        Me.RaDetener.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaDetener.UseVisualStyleBackColor = False
        '
        'RaIniciar
        '
        Me.RaIniciar.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaIniciar.BackColor = System.Drawing.SystemColors.Control
        Me.RaIniciar.Image = CType(resources.GetObject("RaIniciar.Image"), System.Drawing.Image)
        Me.RaIniciar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.RaIniciar.Location = New System.Drawing.Point(8, 8)
        Me.RaIniciar.Name = "RaIniciar"
        Me.RaIniciar.Size = New System.Drawing.Size(72, 40)
        Me.RaIniciar.TabIndex = 2
        Me.RaIniciar.Text = "Iniciar"
        Me.RaIniciar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaIniciar.UseVisualStyleBackColor = False
        '
        'BMinimizar
        '
        Me.BMinimizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMinimizar.BackColor = System.Drawing.SystemColors.Control
        Me.BMinimizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BMinimizar.Image = CType(resources.GetObject("BMinimizar.Image"), System.Drawing.Image)
        Me.BMinimizar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BMinimizar.Location = New System.Drawing.Point(633, 8)
        Me.BMinimizar.Name = "BMinimizar"
        Me.BMinimizar.Size = New System.Drawing.Size(68, 40)
        Me.BMinimizar.TabIndex = 1
        Me.BMinimizar.Text = "Minimizar"
        Me.BMinimizar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BMinimizar.UseVisualStyleBackColor = False
        Me.BMinimizar.Visible = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(709, 8)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(68, 40)
        Me.BCerrar.TabIndex = 0
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'PanelInf
        '
        Me.PanelInf.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInf.Controls.Add(Me.LUltimo)
        Me.PanelInf.Controls.Add(Me.LTarea)
        Me.PanelInf.Controls.Add(Me.Label3)
        Me.PanelInf.Controls.Add(Me.LCiclos)
        Me.PanelInf.Controls.Add(Me.LInfo)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(4, 388)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(785, 40)
        Me.PanelInf.TabIndex = 1
        '
        'LUltimo
        '
        Me.LUltimo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUltimo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUltimo.Location = New System.Drawing.Point(671, 8)
        Me.LUltimo.Name = "LUltimo"
        Me.LUltimo.Size = New System.Drawing.Size(106, 23)
        Me.LUltimo.TabIndex = 9
        '
        'LTarea
        '
        Me.LTarea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTarea.Location = New System.Drawing.Point(440, 8)
        Me.LTarea.Name = "LTarea"
        Me.LTarea.Size = New System.Drawing.Size(225, 23)
        Me.LTarea.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(264, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 23)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Ciclos"
        '
        'LCiclos
        '
        Me.LCiclos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCiclos.Location = New System.Drawing.Point(308, 8)
        Me.LCiclos.Name = "LCiclos"
        Me.LCiclos.Size = New System.Drawing.Size(124, 23)
        Me.LCiclos.TabIndex = 6
        '
        'LInfo
        '
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Location = New System.Drawing.Point(12, 8)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(228, 23)
        Me.LInfo.TabIndex = 5
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabLog)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Location = New System.Drawing.Point(4, 84)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(785, 304)
        Me.TabC.TabIndex = 2
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.ListLog)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Padding = New System.Windows.Forms.Padding(4)
        Me.TabLog.Size = New System.Drawing.Size(777, 278)
        Me.TabLog.TabIndex = 0
        Me.TabLog.Text = "Log"
        '
        'ListLog
        '
        Me.ListLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListLog.Location = New System.Drawing.Point(4, 4)
        Me.ListLog.Name = "ListLog"
        Me.ListLog.Size = New System.Drawing.Size(769, 270)
        Me.ListLog.TabIndex = 0
        '
        'NotifyIni
        '
        Me.NotifyIni.Icon = CType(resources.GetObject("NotifyIni.Icon"), System.Drawing.Icon)
        Me.NotifyIni.Text = "NotifyIcon2"
        '
        'NotifyStop
        '
        Me.NotifyStop.Icon = CType(resources.GetObject("NotifyStop.Icon"), System.Drawing.Icon)
        Me.NotifyStop.Text = "NotifyIcon3"
        '
        'NotifyWork
        '
        Me.NotifyWork.Icon = CType(resources.GetObject("NotifyWork.Icon"), System.Drawing.Icon)
        Me.NotifyWork.Text = "NotifyWork"
        '
        'MenuStrip2
        '
        Me.MenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TareasMenuItem, Me.LogToolStripMenuItem, Me.TSM_Ayuda})
        Me.MenuStrip2.Location = New System.Drawing.Point(4, 4)
        Me.MenuStrip2.Name = "MenuStrip2"
        Me.MenuStrip2.Size = New System.Drawing.Size(785, 24)
        Me.MenuStrip2.TabIndex = 4
        Me.MenuStrip2.Text = "MenuStrip2"
        '
        'TareasMenuItem
        '
        Me.TareasMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.TareasMenuItem.Name = "TareasMenuItem"
        Me.TareasMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.TareasMenuItem.Text = "Tareas"
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiarListadoLogMenuItem})
        Me.LogToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.LogToolStripMenuItem.Text = "Log"
        '
        'CopiarListadoLogMenuItem
        '
        Me.CopiarListadoLogMenuItem.Name = "CopiarListadoLogMenuItem"
        Me.CopiarListadoLogMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.CopiarListadoLogMenuItem.Text = "Copiar listado"
        '
        'TSM_Ayuda
        '
        Me.TSM_Ayuda.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.TSM_Ayuda.Name = "TSM_Ayuda"
        Me.TSM_Ayuda.Size = New System.Drawing.Size(27, 20)
        Me.TSM_Ayuda.Text = "?."
        '
        'FTemporizador
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(793, 432)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MenuStrip2)
        Me.Name = "FTemporizador"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.ShowInTaskbar = False
        Me.Text = "Temporizador"
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.PanelInf.ResumeLayout(False)
        Me.TabC.ResumeLayout(False)
        Me.TabLog.ResumeLayout(False)
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip2.ResumeLayout(False)
        Me.MenuStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents BMinimizar As System.Windows.Forms.Button
    Friend WithEvents PanelInf As System.Windows.Forms.Panel
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents RaIniciar As System.Windows.Forms.RadioButton
    Friend WithEvents RaDetener As System.Windows.Forms.RadioButton
    Friend WithEvents TCiclo As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabLog As System.Windows.Forms.TabPage
    Friend WithEvents MenuIcono As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuMostrarTemporizador As System.Windows.Forms.MenuItem
    Friend WithEvents MenuIniciar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDetener As System.Windows.Forms.MenuItem
    Friend WithEvents NotifyIni As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotifyStop As System.Windows.Forms.NotifyIcon
    Friend WithEvents NotifyWork As System.Windows.Forms.NotifyIcon
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents LCiclos As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LTarea As System.Windows.Forms.Label
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents LUltimo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents TareasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Ayuda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListLog As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListadoLogMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LNumCiclo As System.Windows.Forms.Label
    Friend WithEvents MenuCerrar As System.Windows.Forms.MenuItem
End Class
End Namespace
