<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIncidencia
    Inherits DevExpress.XtraEditors.XtraForm

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelInferior = New DevExpress.XtraEditors.PanelControl()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.LLIncidencia = New DevExpress.XtraEditors.LabelControl()
        Me.TIncidencia = New DevExpress.XtraEditors.ButtonEdit()
        Me.LIncidencia = New DevExpress.XtraEditors.LabelControl()
        Me.LLValor = New DevExpress.XtraEditors.LabelControl()
        Me.TValor = New DevExpress.XtraEditors.TextEdit()
        Me.LLObservacion = New DevExpress.XtraEditors.LabelControl()
        Me.TObservacion = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        CType(Me.TIncidencia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TValor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TObservacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.BCancelar)
        Me.PanelInferior.Controls.Add(Me.BAceptar)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 248)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(538, 72)
        Me.PanelInferior.TabIndex = 0
        '
        'BCancelar
        '
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.SvgImage = My.Resources.Resources.del
        Me.BCancelar.Location = New System.Drawing.Point(295, 10)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(137, 52)
        Me.BCancelar.TabIndex = 9
        Me.BCancelar.Text = "Cancelar"
        '
        'BAceptar
        '
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.ImageOptions.SvgImage = My.Resources.Resources.check
        Me.BAceptar.Location = New System.Drawing.Point(88, 10)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(156, 52)
        Me.BAceptar.TabIndex = 8
        Me.BAceptar.Text = "(F3) &Aceptar"
        '
        'LLIncidencia
        '
        Me.LLIncidencia.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLIncidencia.Appearance.Options.UseFont = True
        Me.LLIncidencia.Location = New System.Drawing.Point(57, 52)
        Me.LLIncidencia.Name = "LLIncidencia"
        Me.LLIncidencia.Size = New System.Drawing.Size(71, 19)
        Me.LLIncidencia.TabIndex = 1
        Me.LLIncidencia.Text = "&Incidencia"
        '
        'TIncidencia
        '
        Me.TIncidencia.Location = New System.Drawing.Point(157, 49)
        Me.TIncidencia.Name = "TIncidencia"
        Me.TIncidencia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TIncidencia.Properties.Appearance.Options.UseFont = True
        Me.TIncidencia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Close, "", 30, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.TIncidencia.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.TIncidencia.Size = New System.Drawing.Size(109, 26)
        Me.TIncidencia.TabIndex = 2
        '
        'LIncidencia
        '
        Me.LIncidencia.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LIncidencia.Appearance.Options.UseFont = True
        Me.LIncidencia.Location = New System.Drawing.Point(282, 52)
        Me.LIncidencia.Name = "LIncidencia"
        Me.LIncidencia.Size = New System.Drawing.Size(15, 19)
        Me.LIncidencia.TabIndex = 3
        Me.LIncidencia.Text = "..."
        '
        'LLValor
        '
        Me.LLValor.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLValor.Appearance.Options.UseFont = True
        Me.LLValor.Location = New System.Drawing.Point(57, 89)
        Me.LLValor.Name = "LLValor"
        Me.LLValor.Size = New System.Drawing.Size(37, 19)
        Me.LLValor.TabIndex = 4
        Me.LLValor.Text = "&Valor"
        '
        'TValor
        '
        Me.TValor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TValor.Location = New System.Drawing.Point(157, 86)
        Me.TValor.Name = "TValor"
        Me.TValor.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TValor.Properties.Appearance.Options.UseFont = True
        Me.TValor.Size = New System.Drawing.Size(308, 26)
        Me.TValor.TabIndex = 5
        '
        'LLObservacion
        '
        Me.LLObservacion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLObservacion.Appearance.Options.UseFont = True
        Me.LLObservacion.Location = New System.Drawing.Point(57, 124)
        Me.LLObservacion.Name = "LLObservacion"
        Me.LLObservacion.Size = New System.Drawing.Size(87, 19)
        Me.LLObservacion.TabIndex = 6
        Me.LLObservacion.Text = "&Observación"
        '
        'TObservacion
        '
        Me.TObservacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.Location = New System.Drawing.Point(157, 123)
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TObservacion.Properties.Appearance.Options.UseFont = True
        Me.TObservacion.Size = New System.Drawing.Size(308, 104)
        Me.TObservacion.TabIndex = 7
        '
        'FrmIncidencia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 320)
        Me.Controls.Add(Me.TObservacion)
        Me.Controls.Add(Me.LLObservacion)
        Me.Controls.Add(Me.TValor)
        Me.Controls.Add(Me.LLValor)
        Me.Controls.Add(Me.LIncidencia)
        Me.Controls.Add(Me.TIncidencia)
        Me.Controls.Add(Me.LLIncidencia)
        Me.Controls.Add(Me.PanelInferior)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmIncidencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registrar incidencia"
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        CType(Me.TIncidencia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TValor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TObservacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelInferior As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LLIncidencia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TIncidencia As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LIncidencia As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLValor As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TValor As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLObservacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TObservacion As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
End Class
