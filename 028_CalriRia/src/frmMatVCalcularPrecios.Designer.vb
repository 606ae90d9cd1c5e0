<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmMatVCalcularPrecios
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.PBC = New DevExpress.XtraEditors.ProgressBarControl()
        Me.RaTarifa = New DevExpress.XtraEditors.RadioGroup()
        Me.GrTarifa = New DevExpress.XtraEditors.GroupControl()
        Me.SL_Tarifa = New DorraLor.StrSearchLookupEdit()
        Me.GrFecha = New DevExpress.XtraEditors.GroupControl()
        Me.TFecha = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RaFecha = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.PBC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaTarifa.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrTarifa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTarifa.SuspendLayout()
        CType(Me.GrFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFecha.SuspendLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BCancelar)
        Me.PanelTop.Controls.Add(Me.BAceptar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(551, 45)
        Me.PanelTop.TabIndex = 0
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.ImageOptions.SvgImage = My.Resources.Resources.delete
        Me.BCancelar.Location = New System.Drawing.Point(447, 5)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(92, 34)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.ImageOptions.SvgImage = My.Resources.Resources.bo_validation
        Me.BAceptar.Location = New System.Drawing.Point(327, 5)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(114, 34)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "(F3) &Aceptar"
        '
        'PBC
        '
        Me.PBC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBC.Location = New System.Drawing.Point(12, 215)
        Me.PBC.Name = "PBC"
        Me.PBC.Size = New System.Drawing.Size(527, 10)
        Me.PBC.TabIndex = 1
        '
        'RaTarifa
        '
        Me.RaTarifa.EditValue = True
        Me.RaTarifa.Location = New System.Drawing.Point(12, 61)
        Me.RaTarifa.Name = "RaTarifa"
        Me.RaTarifa.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Calcular todas la tarifas"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Indicar tarifas a calcular")})
        Me.RaTarifa.Size = New System.Drawing.Size(179, 67)
        Me.RaTarifa.TabIndex = 2
        '
        'GrTarifa
        '
        Me.GrTarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTarifa.Controls.Add(Me.SL_Tarifa)
        Me.GrTarifa.Location = New System.Drawing.Point(197, 61)
        Me.GrTarifa.Name = "GrTarifa"
        Me.GrTarifa.Size = New System.Drawing.Size(342, 67)
        Me.GrTarifa.TabIndex = 3
        Me.GrTarifa.Text = "Tarifa"
        Me.GrTarifa.Visible = False
        '
        'SL_Tarifa
        '
        Me.SL_Tarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_Tarifa.AnchoTitulo = 50
        Me.SL_Tarifa.BackColor = System.Drawing.Color.Transparent
        Me.SL_Tarifa.campoCodigo = Nothing
        Me.SL_Tarifa.campoId = Nothing
        Me.SL_Tarifa.campoNombre = Nothing
        Me.SL_Tarifa.db = Nothing
        Me.SL_Tarifa.dt = Nothing
        Me.SL_Tarifa.EditValue = ""
        Me.SL_Tarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_Tarifa.instruccionSql = Nothing
        Me.SL_Tarifa.Location = New System.Drawing.Point(11, 33)
        Me.SL_Tarifa.Name = "SL_Tarifa"
        Me.SL_Tarifa.Size = New System.Drawing.Size(326, 20)
        Me.SL_Tarifa.TabIndex = 259
        Me.SL_Tarifa.Tag = ""
        Me.SL_Tarifa.Titulo = "Tarifa"
        Me.SL_Tarifa.ValorCodigo = ""
        Me.SL_Tarifa.ValorId = 0
        '
        'GrFecha
        '
        Me.GrFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrFecha.Controls.Add(Me.TFecha)
        Me.GrFecha.Controls.Add(Me.Label1)
        Me.GrFecha.Location = New System.Drawing.Point(197, 134)
        Me.GrFecha.Name = "GrFecha"
        Me.GrFecha.Size = New System.Drawing.Size(342, 67)
        Me.GrFecha.TabIndex = 4
        Me.GrFecha.Text = "Fecha de aplicación"
        Me.GrFecha.Visible = False
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(63, 35)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFecha.Size = New System.Drawing.Size(111, 20)
        Me.TFecha.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha"
        '
        'RaFecha
        '
        Me.RaFecha.EditValue = True
        Me.RaFecha.Location = New System.Drawing.Point(12, 134)
        Me.RaFecha.Name = "RaFecha"
        Me.RaFecha.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "Fecha actual"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Indicar fecha")})
        Me.RaFecha.Size = New System.Drawing.Size(179, 67)
        Me.RaFecha.TabIndex = 5
        '
        'FrmMatVCalcularPrecios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(551, 237)
        Me.ControlBox = False
        Me.Controls.Add(Me.RaFecha)
        Me.Controls.Add(Me.GrFecha)
        Me.Controls.Add(Me.GrTarifa)
        Me.Controls.Add(Me.RaTarifa)
        Me.Controls.Add(Me.PBC)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.Name = "FrmMatVCalcularPrecios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Calcular precios paramétricos"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.PBC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaTarifa.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrTarifa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTarifa.ResumeLayout(False)
        CType(Me.GrFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFecha.ResumeLayout(False)
        Me.GrFecha.PerformLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PBC As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents RaTarifa As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents GrTarifa As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SL_Tarifa As DorraLor.StrSearchLookupEdit
    Friend WithEvents GrFecha As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TFecha As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents RaFecha As DevExpress.XtraEditors.RadioGroup
End Class
