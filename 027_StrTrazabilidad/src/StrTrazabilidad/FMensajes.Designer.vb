Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMensajes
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Rellenar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_NuevoMensaje = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Abrir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LUsuario = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GrEstadoMensaje = New System.Windows.Forms.GroupBox()
        Me.RaPendientes = New System.Windows.Forms.RadioButton()
        Me.RaArchivados = New System.Windows.Forms.RadioButton()
        Me.GrLectura = New System.Windows.Forms.GroupBox()
        Me.RaNoLeido = New System.Windows.Forms.RadioButton()
        Me.RaLeido = New System.Windows.Forms.RadioButton()
        Me.GrBuzon = New System.Windows.Forms.GroupBox()
        Me.RaRecibidos = New System.Windows.Forms.RadioButton()
        Me.RaEnviados = New System.Windows.Forms.RadioButton()
        Me.StrGr = New StrControles.StrGrid()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TSB_Buscar = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GrEstadoMensaje.SuspendLayout()
        Me.GrLectura.SuspendLayout()
        Me.GrBuzon.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Rellenar, Me.TSB_Buscar, Me.ToolStripSeparator2, Me.TSB_NuevoMensaje, Me.ToolStripSeparator1, Me.TSB_Abrir, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(648, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Rellenar
        '
        Me.TSB_Rellenar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Rellenar.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Rellenar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rellenar.Name = "TSB_Rellenar"
        Me.TSB_Rellenar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Rellenar.Text = "(F5) Actualizar lista"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_NuevoMensaje
        '
        Me.TSB_NuevoMensaje.Image = My.Resources.Imagenes.Mail_16
        Me.TSB_NuevoMensaje.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_NuevoMensaje.Name = "TSB_NuevoMensaje"
        Me.TSB_NuevoMensaje.Size = New System.Drawing.Size(101, 22)
        Me.TSB_NuevoMensaje.Text = "Nuevo mensaje"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Abrir
        '
        Me.TSB_Abrir.Image = My.Resources.Imagenes.openHS
        Me.TSB_Abrir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Abrir.Name = "TSB_Abrir"
        Me.TSB_Abrir.Size = New System.Drawing.Size(50, 22)
        Me.TSB_Abrir.Text = "Abrir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.LUsuario})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 346)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(648, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(43, 17)
        Me.ToolStripStatusLabel1.Text = "Usuario"
        '
        'LUsuario
        '
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.Size = New System.Drawing.Size(19, 17)
        Me.LUsuario.Text = "..."
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GrEstadoMensaje)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GrLectura)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GrBuzon)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.StrGr)
        Me.SplitContainer1.Size = New System.Drawing.Size(648, 321)
        Me.SplitContainer1.SplitterDistance = 156
        Me.SplitContainer1.TabIndex = 2
        '
        'GrEstadoMensaje
        '
        Me.GrEstadoMensaje.Controls.Add(Me.RaPendientes)
        Me.GrEstadoMensaje.Controls.Add(Me.RaArchivados)
        Me.GrEstadoMensaje.Location = New System.Drawing.Point(5, 148)
        Me.GrEstadoMensaje.Name = "GrEstadoMensaje"
        Me.GrEstadoMensaje.Size = New System.Drawing.Size(146, 68)
        Me.GrEstadoMensaje.TabIndex = 2
        Me.GrEstadoMensaje.TabStop = False
        Me.GrEstadoMensaje.Text = "Estado"
        '
        'RaPendientes
        '
        Me.RaPendientes.AutoSize = True
        Me.RaPendientes.Checked = True
        Me.RaPendientes.Location = New System.Drawing.Point(19, 42)
        Me.RaPendientes.Name = "RaPendientes"
        Me.RaPendientes.Size = New System.Drawing.Size(78, 17)
        Me.RaPendientes.TabIndex = 1
        Me.RaPendientes.TabStop = True
        Me.RaPendientes.Text = "Pendientes"
        Me.RaPendientes.UseVisualStyleBackColor = True
        '
        'RaArchivados
        '
        Me.RaArchivados.AutoSize = True
        Me.RaArchivados.Location = New System.Drawing.Point(19, 19)
        Me.RaArchivados.Name = "RaArchivados"
        Me.RaArchivados.Size = New System.Drawing.Size(78, 17)
        Me.RaArchivados.TabIndex = 0
        Me.RaArchivados.Text = "Archivados"
        Me.RaArchivados.UseVisualStyleBackColor = True
        '
        'GrLectura
        '
        Me.GrLectura.Controls.Add(Me.RaNoLeido)
        Me.GrLectura.Controls.Add(Me.RaLeido)
        Me.GrLectura.Location = New System.Drawing.Point(5, 74)
        Me.GrLectura.Name = "GrLectura"
        Me.GrLectura.Size = New System.Drawing.Size(146, 68)
        Me.GrLectura.TabIndex = 1
        Me.GrLectura.TabStop = False
        Me.GrLectura.Text = "Estado lectura"
        '
        'RaNoLeido
        '
        Me.RaNoLeido.AutoSize = True
        Me.RaNoLeido.Checked = True
        Me.RaNoLeido.Location = New System.Drawing.Point(19, 42)
        Me.RaNoLeido.Name = "RaNoLeido"
        Me.RaNoLeido.Size = New System.Drawing.Size(71, 17)
        Me.RaNoLeido.TabIndex = 1
        Me.RaNoLeido.TabStop = True
        Me.RaNoLeido.Text = "No leídos"
        Me.RaNoLeido.UseVisualStyleBackColor = True
        '
        'RaLeido
        '
        Me.RaLeido.AutoSize = True
        Me.RaLeido.Location = New System.Drawing.Point(19, 19)
        Me.RaLeido.Name = "RaLeido"
        Me.RaLeido.Size = New System.Drawing.Size(58, 17)
        Me.RaLeido.TabIndex = 0
        Me.RaLeido.Text = "Leídos"
        Me.RaLeido.UseVisualStyleBackColor = True
        '
        'GrBuzon
        '
        Me.GrBuzon.Controls.Add(Me.RaRecibidos)
        Me.GrBuzon.Controls.Add(Me.RaEnviados)
        Me.GrBuzon.Location = New System.Drawing.Point(5, 0)
        Me.GrBuzon.Name = "GrBuzon"
        Me.GrBuzon.Size = New System.Drawing.Size(146, 68)
        Me.GrBuzon.TabIndex = 0
        Me.GrBuzon.TabStop = False
        Me.GrBuzon.Text = "Buzón"
        '
        'RaRecibidos
        '
        Me.RaRecibidos.AutoSize = True
        Me.RaRecibidos.Checked = True
        Me.RaRecibidos.Location = New System.Drawing.Point(19, 42)
        Me.RaRecibidos.Name = "RaRecibidos"
        Me.RaRecibidos.Size = New System.Drawing.Size(72, 17)
        Me.RaRecibidos.TabIndex = 1
        Me.RaRecibidos.TabStop = True
        Me.RaRecibidos.Text = "Recibidos"
        Me.RaRecibidos.UseVisualStyleBackColor = True
        '
        'RaEnviados
        '
        Me.RaEnviados.AutoSize = True
        Me.RaEnviados.Location = New System.Drawing.Point(19, 19)
        Me.RaEnviados.Name = "RaEnviados"
        Me.RaEnviados.Size = New System.Drawing.Size(69, 17)
        Me.RaEnviados.TabIndex = 0
        Me.RaEnviados.Text = "Enviados"
        Me.RaEnviados.UseVisualStyleBackColor = True
        '
        'StrGr
        '
        Me.StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGr.Location = New System.Drawing.Point(3, 3)
        Me.StrGr.MostrarPanelInferior = False
        Me.StrGr.MostrarPanelSuperior = False
        Me.StrGr.Name = "StrGr"
        Me.StrGr.PieActualizacionAutomatica = False
        Me.StrGr.Size = New System.Drawing.Size(482, 315)
        Me.StrGr.TabIndex = 3
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'TSB_Buscar
        '
        Me.TSB_Buscar.Name = "TSB_Buscar"
        Me.TSB_Buscar.Size = New System.Drawing.Size(100, 25)
        Me.TSB_Buscar.ToolTipText = "Buscar mensaje"
        '
        'FMensajes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(648, 368)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "FMensajes"
        Me.Text = "Mensajes"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GrEstadoMensaje.ResumeLayout(False)
        Me.GrEstadoMensaje.PerformLayout()
        Me.GrLectura.ResumeLayout(False)
        Me.GrLectura.PerformLayout()
        Me.GrBuzon.ResumeLayout(False)
        Me.GrBuzon.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_NuevoMensaje As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LUsuario As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents TSB_Rellenar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Abrir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrLectura As System.Windows.Forms.GroupBox
    Friend WithEvents RaNoLeido As System.Windows.Forms.RadioButton
    Friend WithEvents RaLeido As System.Windows.Forms.RadioButton
    Friend WithEvents GrBuzon As System.Windows.Forms.GroupBox
    Friend WithEvents RaRecibidos As System.Windows.Forms.RadioButton
    Friend WithEvents RaEnviados As System.Windows.Forms.RadioButton
    Friend WithEvents GrEstadoMensaje As System.Windows.Forms.GroupBox
    Friend WithEvents RaPendientes As System.Windows.Forms.RadioButton
    Friend WithEvents RaArchivados As System.Windows.Forms.RadioButton
    Friend WithEvents StrGr As StrControles.StrGrid
    Friend WithEvents TSB_Buscar As ToolStripTextBox
End Class
End Namespace
