Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPersonal
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabAgentes = New System.Windows.Forms.TabPage()
        Me.LVAgentes = New System.Windows.Forms.ListView()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_AgentesRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_AgentesCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_AgentesNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_AgentesEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_AgentesBorrrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_AgentesImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_AgentesComisiones = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_AgentesCerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabRepartidores = New System.Windows.Forms.TabPage()
        Me.LVRepartidores = New System.Windows.Forms.ListView()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RepartidoresRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_RepartidoresCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RepartidoresNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_RepartidoresEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_RepartidoresBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RepartidoresImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Vehiculos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RepartidoresComisiones = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RepartidoresCerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabOperarios = New System.Windows.Forms.TabPage()
        Me.LVOperarios = New System.Windows.Forms.ListView()
        Me.TS3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OperariosRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OperariosCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OperariosNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OperariosEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OperariosBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OperariosImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_OperariosCerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabC.SuspendLayout()
        Me.TabAgentes.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.TabRepartidores.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.TabOperarios.SuspendLayout()
        Me.TS3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabAgentes)
        Me.TabC.Controls.Add(Me.TabRepartidores)
        Me.TabC.Controls.Add(Me.TabOperarios)
        Me.TabC.Location = New System.Drawing.Point(4, 5)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(774, 471)
        Me.TabC.TabIndex = 0
        '
        'TabAgentes
        '
        Me.TabAgentes.Controls.Add(Me.LVAgentes)
        Me.TabAgentes.Controls.Add(Me.TS1)
        Me.TabAgentes.Location = New System.Drawing.Point(4, 22)
        Me.TabAgentes.Name = "TabAgentes"
        Me.TabAgentes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAgentes.Size = New System.Drawing.Size(766, 445)
        Me.TabAgentes.TabIndex = 0
        Me.TabAgentes.Text = "Agentes"
        Me.TabAgentes.UseVisualStyleBackColor = True
        '
        'LVAgentes
        '
        Me.LVAgentes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVAgentes.BackColor = System.Drawing.SystemColors.Window
        Me.LVAgentes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVAgentes.FullRowSelect = True
        Me.LVAgentes.GridLines = True
        Me.LVAgentes.HideSelection = False
        Me.LVAgentes.Location = New System.Drawing.Point(3, 31)
        Me.LVAgentes.Name = "LVAgentes"
        Me.LVAgentes.Size = New System.Drawing.Size(760, 411)
        Me.LVAgentes.TabIndex = 14
        Me.LVAgentes.UseCompatibleStateImageBehavior = False
        Me.LVAgentes.View = System.Windows.Forms.View.Details
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_AgentesRehacerLista, Me.TSB_AgentesCopiar, Me.ToolStripSeparator5, Me.TSB_AgentesNuevo, Me.TSB_AgentesEditar, Me.TSB_AgentesBorrrar, Me.ToolStripSeparator1, Me.TSB_AgentesImprimir, Me.ToolStripSeparator3, Me.TSB_AgentesComisiones, Me.ToolStripSeparator14, Me.TSB_AgentesCerrar})
        Me.TS1.Location = New System.Drawing.Point(3, 3)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(760, 25)
        Me.TS1.TabIndex = 3
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(63, 22)
        Me.ToolStripLabel1.Text = "AGENTES"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_AgentesRehacerLista
        '
        Me.TSB_AgentesRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_AgentesRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesRehacerLista.Name = "TSB_AgentesRehacerLista"
        Me.TSB_AgentesRehacerLista.Size = New System.Drawing.Size(82, 22)
        Me.TSB_AgentesRehacerLista.Text = "(F5) Lista"
        '
        'TSB_AgentesCopiar
        '
        Me.TSB_AgentesCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_AgentesCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_AgentesCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesCopiar.Name = "TSB_AgentesCopiar"
        Me.TSB_AgentesCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_AgentesCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_AgentesNuevo
        '
        Me.TSB_AgentesNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_AgentesNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesNuevo.Name = "TSB_AgentesNuevo"
        Me.TSB_AgentesNuevo.Size = New System.Drawing.Size(63, 22)
        Me.TSB_AgentesNuevo.Text = "Nuevo"
        '
        'TSB_AgentesEditar
        '
        Me.TSB_AgentesEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_AgentesEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesEditar.Name = "TSB_AgentesEditar"
        Me.TSB_AgentesEditar.Size = New System.Drawing.Size(61, 22)
        Me.TSB_AgentesEditar.Text = "Editar"
        '
        'TSB_AgentesBorrrar
        '
        Me.TSB_AgentesBorrrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_AgentesBorrrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesBorrrar.Name = "TSB_AgentesBorrrar"
        Me.TSB_AgentesBorrrar.Size = New System.Drawing.Size(64, 22)
        Me.TSB_AgentesBorrrar.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_AgentesImprimir
        '
        Me.TSB_AgentesImprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_AgentesImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesImprimir.Name = "TSB_AgentesImprimir"
        Me.TSB_AgentesImprimir.Size = New System.Drawing.Size(77, 22)
        Me.TSB_AgentesImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_AgentesComisiones
        '
        Me.TSB_AgentesComisiones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesComisiones.Name = "TSB_AgentesComisiones"
        Me.TSB_AgentesComisiones.Size = New System.Drawing.Size(77, 22)
        Me.TSB_AgentesComisiones.Text = "Comisiones"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_AgentesCerrar
        '
        Me.TSB_AgentesCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_AgentesCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_AgentesCerrar.Name = "TSB_AgentesCerrar"
        Me.TSB_AgentesCerrar.Size = New System.Drawing.Size(65, 22)
        Me.TSB_AgentesCerrar.Text = "Cerrar"
        '
        'TabRepartidores
        '
        Me.TabRepartidores.Controls.Add(Me.LVRepartidores)
        Me.TabRepartidores.Controls.Add(Me.TS2)
        Me.TabRepartidores.Location = New System.Drawing.Point(4, 22)
        Me.TabRepartidores.Name = "TabRepartidores"
        Me.TabRepartidores.Padding = New System.Windows.Forms.Padding(3)
        Me.TabRepartidores.Size = New System.Drawing.Size(766, 445)
        Me.TabRepartidores.TabIndex = 1
        Me.TabRepartidores.Text = "Repartidores"
        Me.TabRepartidores.UseVisualStyleBackColor = True
        '
        'LVRepartidores
        '
        Me.LVRepartidores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVRepartidores.BackColor = System.Drawing.SystemColors.Window
        Me.LVRepartidores.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVRepartidores.FullRowSelect = True
        Me.LVRepartidores.GridLines = True
        Me.LVRepartidores.HideSelection = False
        Me.LVRepartidores.Location = New System.Drawing.Point(3, 31)
        Me.LVRepartidores.Name = "LVRepartidores"
        Me.LVRepartidores.Size = New System.Drawing.Size(760, 411)
        Me.LVRepartidores.TabIndex = 16
        Me.LVRepartidores.UseCompatibleStateImageBehavior = False
        Me.LVRepartidores.View = System.Windows.Forms.View.Details
        '
        'TS2
        '
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator4, Me.TSB_RepartidoresRehacerLista, Me.TSB_RepartidoresCopiar, Me.ToolStripSeparator6, Me.TSB_RepartidoresNuevo, Me.TSB_RepartidoresEditar, Me.TSB_RepartidoresBorrar, Me.ToolStripSeparator7, Me.TSB_RepartidoresImprimir, Me.ToolStripSeparator8, Me.TSB_Vehiculos, Me.ToolStripSeparator15, Me.TSB_RepartidoresComisiones, Me.ToolStripSeparator13, Me.TSB_RepartidoresCerrar})
        Me.TS2.Location = New System.Drawing.Point(3, 3)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(760, 25)
        Me.TS2.TabIndex = 15
        Me.TS2.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(105, 22)
        Me.ToolStripLabel2.Text = "REPARTIDORES"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RepartidoresRehacerLista
        '
        Me.TSB_RepartidoresRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RepartidoresRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresRehacerLista.Name = "TSB_RepartidoresRehacerLista"
        Me.TSB_RepartidoresRehacerLista.Size = New System.Drawing.Size(82, 22)
        Me.TSB_RepartidoresRehacerLista.Text = "(F5) Lista"
        '
        'TSB_RepartidoresCopiar
        '
        Me.TSB_RepartidoresCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_RepartidoresCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_RepartidoresCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresCopiar.Name = "TSB_RepartidoresCopiar"
        Me.TSB_RepartidoresCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_RepartidoresCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RepartidoresNuevo
        '
        Me.TSB_RepartidoresNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_RepartidoresNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresNuevo.Name = "TSB_RepartidoresNuevo"
        Me.TSB_RepartidoresNuevo.Size = New System.Drawing.Size(63, 22)
        Me.TSB_RepartidoresNuevo.Text = "Nuevo"
        '
        'TSB_RepartidoresEditar
        '
        Me.TSB_RepartidoresEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_RepartidoresEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresEditar.Name = "TSB_RepartidoresEditar"
        Me.TSB_RepartidoresEditar.Size = New System.Drawing.Size(61, 22)
        Me.TSB_RepartidoresEditar.Text = "Editar"
        '
        'TSB_RepartidoresBorrar
        '
        Me.TSB_RepartidoresBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_RepartidoresBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresBorrar.Name = "TSB_RepartidoresBorrar"
        Me.TSB_RepartidoresBorrar.Size = New System.Drawing.Size(64, 22)
        Me.TSB_RepartidoresBorrar.Text = "Borrar"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RepartidoresImprimir
        '
        Me.TSB_RepartidoresImprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_RepartidoresImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresImprimir.Name = "TSB_RepartidoresImprimir"
        Me.TSB_RepartidoresImprimir.Size = New System.Drawing.Size(77, 22)
        Me.TSB_RepartidoresImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Vehiculos
        '
        Me.TSB_Vehiculos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Vehiculos.Name = "TSB_Vehiculos"
        Me.TSB_Vehiculos.Size = New System.Drawing.Size(66, 22)
        Me.TSB_Vehiculos.Text = "Vehículos"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RepartidoresComisiones
        '
        Me.TSB_RepartidoresComisiones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresComisiones.Name = "TSB_RepartidoresComisiones"
        Me.TSB_RepartidoresComisiones.Size = New System.Drawing.Size(77, 22)
        Me.TSB_RepartidoresComisiones.Text = "Comisiones"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RepartidoresCerrar
        '
        Me.TSB_RepartidoresCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_RepartidoresCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RepartidoresCerrar.Name = "TSB_RepartidoresCerrar"
        Me.TSB_RepartidoresCerrar.Size = New System.Drawing.Size(65, 22)
        Me.TSB_RepartidoresCerrar.Text = "Cerrar"
        '
        'TabOperarios
        '
        Me.TabOperarios.Controls.Add(Me.LVOperarios)
        Me.TabOperarios.Controls.Add(Me.TS3)
        Me.TabOperarios.Location = New System.Drawing.Point(4, 22)
        Me.TabOperarios.Name = "TabOperarios"
        Me.TabOperarios.Size = New System.Drawing.Size(766, 445)
        Me.TabOperarios.TabIndex = 2
        Me.TabOperarios.Text = "Operarios"
        Me.TabOperarios.UseVisualStyleBackColor = True
        '
        'LVOperarios
        '
        Me.LVOperarios.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVOperarios.BackColor = System.Drawing.SystemColors.Window
        Me.LVOperarios.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVOperarios.FullRowSelect = True
        Me.LVOperarios.GridLines = True
        Me.LVOperarios.HideSelection = False
        Me.LVOperarios.Location = New System.Drawing.Point(3, 28)
        Me.LVOperarios.Name = "LVOperarios"
        Me.LVOperarios.Size = New System.Drawing.Size(760, 415)
        Me.LVOperarios.TabIndex = 18
        Me.LVOperarios.UseCompatibleStateImageBehavior = False
        Me.LVOperarios.View = System.Windows.Forms.View.Details
        '
        'TS3
        '
        Me.TS3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel3, Me.ToolStripSeparator9, Me.TSB_OperariosRehacerLista, Me.TSB_OperariosCopiar, Me.ToolStripSeparator10, Me.TSB_OperariosNuevo, Me.TSB_OperariosEditar, Me.TSB_OperariosBorrar, Me.ToolStripSeparator11, Me.TSB_OperariosImprimir, Me.ToolStripSeparator12, Me.TSB_OperariosCerrar})
        Me.TS3.Location = New System.Drawing.Point(0, 0)
        Me.TS3.Name = "TS3"
        Me.TS3.Size = New System.Drawing.Size(766, 25)
        Me.TS3.TabIndex = 17
        Me.TS3.Text = "ToolStrip1"
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(82, 22)
        Me.ToolStripLabel3.Text = "OPERARIOS"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OperariosRehacerLista
        '
        Me.TSB_OperariosRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_OperariosRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OperariosRehacerLista.Name = "TSB_OperariosRehacerLista"
        Me.TSB_OperariosRehacerLista.Size = New System.Drawing.Size(82, 22)
        Me.TSB_OperariosRehacerLista.Text = "(F5) Lista"
        '
        'TSB_OperariosCopiar
        '
        Me.TSB_OperariosCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_OperariosCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_OperariosCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OperariosCopiar.Name = "TSB_OperariosCopiar"
        Me.TSB_OperariosCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_OperariosCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OperariosNuevo
        '
        Me.TSB_OperariosNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_OperariosNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OperariosNuevo.Name = "TSB_OperariosNuevo"
        Me.TSB_OperariosNuevo.Size = New System.Drawing.Size(63, 22)
        Me.TSB_OperariosNuevo.Text = "Nuevo"
        '
        'TSB_OperariosEditar
        '
        Me.TSB_OperariosEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_OperariosEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OperariosEditar.Name = "TSB_OperariosEditar"
        Me.TSB_OperariosEditar.Size = New System.Drawing.Size(61, 22)
        Me.TSB_OperariosEditar.Text = "Editar"
        '
        'TSB_OperariosBorrar
        '
        Me.TSB_OperariosBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_OperariosBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OperariosBorrar.Name = "TSB_OperariosBorrar"
        Me.TSB_OperariosBorrar.Size = New System.Drawing.Size(64, 22)
        Me.TSB_OperariosBorrar.Text = "Borrar"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OperariosImprimir
        '
        Me.TSB_OperariosImprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_OperariosImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OperariosImprimir.Name = "TSB_OperariosImprimir"
        Me.TSB_OperariosImprimir.Size = New System.Drawing.Size(77, 22)
        Me.TSB_OperariosImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_OperariosCerrar
        '
        Me.TSB_OperariosCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_OperariosCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OperariosCerrar.Name = "TSB_OperariosCerrar"
        Me.TSB_OperariosCerrar.Size = New System.Drawing.Size(65, 22)
        Me.TSB_OperariosCerrar.Text = "Cerrar"
        '
        'FPersonal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 478)
        Me.Controls.Add(Me.TabC)
        Me.KeyPreview = True
        Me.Name = "FPersonal"
        Me.Text = "Personal"
        Me.TabC.ResumeLayout(False)
        Me.TabAgentes.ResumeLayout(False)
        Me.TabAgentes.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TabRepartidores.ResumeLayout(False)
        Me.TabRepartidores.PerformLayout()
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.TabOperarios.ResumeLayout(False)
        Me.TabOperarios.PerformLayout()
        Me.TS3.ResumeLayout(False)
        Me.TS3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabAgentes As System.Windows.Forms.TabPage
    Friend WithEvents TabRepartidores As System.Windows.Forms.TabPage
    Friend WithEvents TabOperarios As System.Windows.Forms.TabPage
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_AgentesRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_AgentesCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_AgentesNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_AgentesEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_AgentesBorrrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_AgentesImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_AgentesCerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents LVAgentes As System.Windows.Forms.ListView
    Public WithEvents LVRepartidores As System.Windows.Forms.ListView
    Friend WithEvents TS2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RepartidoresRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_RepartidoresCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RepartidoresNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_RepartidoresEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_RepartidoresBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RepartidoresImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RepartidoresCerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents LVOperarios As System.Windows.Forms.ListView
    Friend WithEvents TS3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_OperariosRehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OperariosCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_OperariosNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OperariosEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_OperariosBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_OperariosImprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_OperariosCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Vehiculos As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_AgentesComisiones As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As ToolStripSeparator
    Friend WithEvents TSB_RepartidoresComisiones As ToolStripButton
End Class
End Namespace
