<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FFormulario
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TLP As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LCodigo As System.Windows.Forms.Label
    Friend WithEvents TCodigo As System.Windows.Forms.TextBox
    Friend WithEvents LNombre As System.Windows.Forms.Label
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents LTipo As System.Windows.Forms.Label
    Friend WithEvents CoTipo As System.Windows.Forms.ComboBox
    Friend WithEvents LAccion As System.Windows.Forms.Label
    Friend WithEvents TAccion As System.Windows.Forms.TextBox
    Friend WithEvents LCondicion As System.Windows.Forms.Label
    Friend WithEvents TCondicion As System.Windows.Forms.TextBox
    Friend WithEvents LOrden As System.Windows.Forms.Label
    Friend WithEvents TOrden As System.Windows.Forms.TextBox
    Friend WithEvents LObservacion As System.Windows.Forms.Label
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents PBotones As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TLP = New System.Windows.Forms.TableLayoutPanel()
        Me.LCodigo = New System.Windows.Forms.Label()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.LNombre = New System.Windows.Forms.Label()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.CoTipo = New System.Windows.Forms.ComboBox()
        Me.LAccion = New System.Windows.Forms.Label()
        Me.TAccion = New System.Windows.Forms.TextBox()
        Me.LCondicion = New System.Windows.Forms.Label()
        Me.TCondicion = New System.Windows.Forms.TextBox()
        Me.LOrden = New System.Windows.Forms.Label()
        Me.TOrden = New System.Windows.Forms.TextBox()
        Me.LObservacion = New System.Windows.Forms.Label()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.PBotones = New System.Windows.Forms.FlowLayoutPanel()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.TLP.SuspendLayout()
        Me.PBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'TLP
        '
        Me.TLP.ColumnCount = 2
        Me.TLP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 90.0!))
        Me.TLP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLP.Controls.Add(Me.LCodigo, 0, 0)
        Me.TLP.Controls.Add(Me.TCodigo, 1, 0)
        Me.TLP.Controls.Add(Me.LNombre, 0, 1)
        Me.TLP.Controls.Add(Me.TNombre, 1, 1)
        Me.TLP.Controls.Add(Me.LTipo, 0, 2)
        Me.TLP.Controls.Add(Me.CoTipo, 1, 2)
        Me.TLP.Controls.Add(Me.LAccion, 0, 3)
        Me.TLP.Controls.Add(Me.TAccion, 1, 3)
        Me.TLP.Controls.Add(Me.LCondicion, 0, 4)
        Me.TLP.Controls.Add(Me.TCondicion, 1, 4)
        Me.TLP.Controls.Add(Me.LOrden, 0, 5)
        Me.TLP.Controls.Add(Me.TOrden, 1, 5)
        Me.TLP.Controls.Add(Me.LObservacion, 0, 6)
        Me.TLP.Controls.Add(Me.TObservacion, 1, 6)
        Me.TLP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TLP.Name = "TLP"
        Me.TLP.RowCount = 7
        '
        'LCodigo
        '
        Me.LCodigo.AutoSize = True
        Me.LCodigo.Name = "LCodigo"
        Me.LCodigo.Text = "Código"
        '
        'TCodigo
        '
        Me.TCodigo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCodigo.MaxLength = 20
        Me.TCodigo.Name = "TCodigo"
        '
        'LNombre
        '
        Me.LNombre.AutoSize = True
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Text = "Nombre"
        '
        'TNombre
        '
        Me.TNombre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TNombre.MaxLength = 20
        Me.TNombre.Name = "TNombre"
        '
        'LTipo
        '
        Me.LTipo.AutoSize = True
        Me.LTipo.Name = "LTipo"
        Me.LTipo.Text = "Tipo"
        '
        'CoTipo
        '
        Me.CoTipo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CoTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipo.Name = "CoTipo"
        '
        'LAccion
        '
        Me.LAccion.AutoSize = True
        Me.LAccion.Name = "LAccion"
        Me.LAccion.Text = "Acción"
        '
        'TAccion
        '
        Me.TAccion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TAccion.MaxLength = 50
        Me.TAccion.Name = "TAccion"
        '
        'LCondicion
        '
        Me.LCondicion.AutoSize = True
        Me.LCondicion.Name = "LCondicion"
        Me.LCondicion.Text = "Condición"
        '
        'TCondicion
        '
        Me.TCondicion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCondicion.Name = "TCondicion"
        '
        'LOrden
        '
        Me.LOrden.AutoSize = True
        Me.LOrden.Name = "LOrden"
        Me.LOrden.Text = "Orden"
        '
        'TOrden
        '
        Me.TOrden.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TOrden.Name = "TOrden"
        '
        'LObservacion
        '
        Me.LObservacion.AutoSize = True
        Me.LObservacion.Name = "LObservacion"
        Me.LObservacion.Text = "Observación"
        '
        'TObservacion
        '
        Me.TObservacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacion.Height = 60
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        '
        'PBotones
        '
        Me.PBotones.Controls.Add(Me.BCancelar)
        Me.PBotones.Controls.Add(Me.BAceptar)
        Me.PBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBotones.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.PBotones.Height = 34
        Me.PBotones.Name = "PBotones"
        '
        'BAceptar
        '
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Text = "&Aceptar"
        '
        'BCancelar
        '
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Text = "&Cancelar"
        '
        'FFormulario
        '
        Me.AcceptButton = Me.BAceptar
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(420, 280)
        Me.Controls.Add(Me.TLP)
        Me.Controls.Add(Me.PBotones)
        Me.Name = "FFormulario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Formulario"
        Me.TLP.ResumeLayout(False)
        Me.TLP.PerformLayout()
        Me.PBotones.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
