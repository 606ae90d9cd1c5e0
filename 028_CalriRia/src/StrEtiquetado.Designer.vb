<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StrEtiquetado
    Inherits System.Windows.Forms.UserControl

    'UserControl1 invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StrEtiquetado))
        Me.LEtiqueta = New DevExpress.XtraEditors.LabelControl()
        Me.BEtiqueta = New DevExpress.XtraEditors.SimpleButton()
        Me.LEstado = New DevExpress.XtraEditors.LabelControl()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.BMaestroEtiquetas = New DevExpress.XtraEditors.SimpleButton()
        Me.BEditarEtiqueta = New DevExpress.XtraEditors.SimpleButton()
        Me.CoEtiquetadora = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LLEtiquetadora = New DevExpress.XtraEditors.LabelControl()
        Me.GridEtiquetas = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LSeleccioneEtiqueta = New DevExpress.XtraEditors.LabelControl()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.LNombreEtiqueta = New DevExpress.XtraEditors.LabelControl()
        Me.LEtiquetadora = New DevExpress.XtraEditors.LabelControl()
        Me.LLMaquina = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreMaquina = New DevExpress.XtraEditors.LabelControl()
        Me.LMaquinaOk = New DevExpress.XtraEditors.LabelControl()
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanel1.SuspendLayout()
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlyoutPanelControl1.SuspendLayout()
        CType(Me.CoEtiquetadora.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridEtiquetas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LEtiqueta
        '
        Me.LEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LEtiqueta.Appearance.Options.UseFont = True
        Me.LEtiqueta.Location = New System.Drawing.Point(7, 9)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(57, 19)
        Me.LEtiqueta.TabIndex = 0
        Me.LEtiqueta.Text = "Etiqueta"
        '
        'BEtiqueta
        '
        Me.BEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BEtiqueta.Appearance.Options.UseFont = True
        Me.BEtiqueta.Location = New System.Drawing.Point(94, 4)
        Me.BEtiqueta.Name = "BEtiqueta"
        Me.BEtiqueta.Size = New System.Drawing.Size(113, 30)
        Me.BEtiqueta.TabIndex = 1
        Me.BEtiqueta.Text = "..."
        '
        'LEstado
        '
        Me.LEstado.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LEstado.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LEstado.Appearance.Options.UseFont = True
        Me.LEstado.Appearance.Options.UseForeColor = True
        Me.LEstado.Location = New System.Drawing.Point(73, 9)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.Size = New System.Drawing.Size(10, 19)
        Me.LEstado.TabIndex = 2
        Me.LEstado.Text = ".."
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanel1.Location = New System.Drawing.Point(20, 84)
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OptionsBeakPanel.CloseOnOuterClick = False
        Me.FlyoutPanel1.OwnerControl = Me.BEtiqueta
        Me.FlyoutPanel1.Size = New System.Drawing.Size(682, 369)
        Me.FlyoutPanel1.TabIndex = 3
        '
        'FlyoutPanelControl1
        '
        Me.FlyoutPanelControl1.Controls.Add(Me.BAceptar)
        Me.FlyoutPanelControl1.Controls.Add(Me.BMaestroEtiquetas)
        Me.FlyoutPanelControl1.Controls.Add(Me.BEditarEtiqueta)
        Me.FlyoutPanelControl1.Controls.Add(Me.CoEtiquetadora)
        Me.FlyoutPanelControl1.Controls.Add(Me.LLEtiquetadora)
        Me.FlyoutPanelControl1.Controls.Add(Me.GridEtiquetas)
        Me.FlyoutPanelControl1.Controls.Add(Me.LSeleccioneEtiqueta)
        Me.FlyoutPanelControl1.Controls.Add(Me.BCancelar)
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlyoutPanelControl1.FlyoutPanel = Me.FlyoutPanel1
        Me.FlyoutPanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Size = New System.Drawing.Size(682, 369)
        Me.FlyoutPanelControl1.TabIndex = 0
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.ImageOptions.Image = CType(resources.GetObject("BAceptar.ImageOptions.Image"), System.Drawing.Image)
        Me.BAceptar.Location = New System.Drawing.Point(415, 312)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(122, 46)
        Me.BAceptar.TabIndex = 11
        Me.BAceptar.Text = "Aceptar"
        '
        'BMaestroEtiquetas
        '
        Me.BMaestroEtiquetas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMaestroEtiquetas.Location = New System.Drawing.Point(545, 10)
        Me.BMaestroEtiquetas.Name = "BMaestroEtiquetas"
        Me.BMaestroEtiquetas.Size = New System.Drawing.Size(127, 23)
        Me.BMaestroEtiquetas.TabIndex = 10
        Me.BMaestroEtiquetas.Text = "Maestro de etiquetas"
        Me.BMaestroEtiquetas.Visible = False
        '
        'BEditarEtiqueta
        '
        Me.BEditarEtiqueta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEditarEtiqueta.Location = New System.Drawing.Point(455, 10)
        Me.BEditarEtiqueta.Name = "BEditarEtiqueta"
        Me.BEditarEtiqueta.Size = New System.Drawing.Size(75, 23)
        Me.BEditarEtiqueta.TabIndex = 9
        Me.BEditarEtiqueta.Text = "Editar"
        Me.BEditarEtiqueta.Visible = False
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.Location = New System.Drawing.Point(111, 327)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CoEtiquetadora.Properties.Appearance.Options.UseFont = True
        Me.CoEtiquetadora.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoEtiquetadora.Size = New System.Drawing.Size(271, 26)
        Me.CoEtiquetadora.TabIndex = 8
        '
        'LLEtiquetadora
        '
        Me.LLEtiquetadora.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLEtiquetadora.Appearance.Options.UseFont = True
        Me.LLEtiquetadora.Location = New System.Drawing.Point(16, 330)
        Me.LLEtiquetadora.Name = "LLEtiquetadora"
        Me.LLEtiquetadora.Size = New System.Drawing.Size(89, 19)
        Me.LLEtiquetadora.TabIndex = 7
        Me.LLEtiquetadora.Text = "Etiquetadora"
        '
        'GridEtiquetas
        '
        Me.GridEtiquetas.Location = New System.Drawing.Point(16, 39)
        Me.GridEtiquetas.MainView = Me.GridView1
        Me.GridEtiquetas.Name = "GridEtiquetas"
        Me.GridEtiquetas.Size = New System.Drawing.Size(656, 267)
        Me.GridEtiquetas.TabIndex = 6
        Me.GridEtiquetas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.ColumnFilterButton.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.ColumnFilterButton.Options.UseFont = True
        Me.GridView1.Appearance.ColumnFilterButtonActive.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.ColumnFilterButtonActive.Options.UseFont = True
        Me.GridView1.Appearance.CustomizationFormHint.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.CustomizationFormHint.Options.UseFont = True
        Me.GridView1.Appearance.Empty.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Empty.Options.UseFont = True
        Me.GridView1.Appearance.EvenRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.EvenRow.Options.UseFont = True
        Me.GridView1.Appearance.FixedLine.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.FixedLine.Options.UseFont = True
        Me.GridView1.Appearance.FocusedCell.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.FocusedCell.Options.UseFont = True
        Me.GridView1.Appearance.FocusedRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.FocusedRow.Options.UseFont = True
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.HideSelectionRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HideSelectionRow.Options.UseFont = True
        Me.GridView1.Appearance.HorzLine.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.HorzLine.Options.UseFont = True
        Me.GridView1.Appearance.OddRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.OddRow.Options.UseFont = True
        Me.GridView1.Appearance.Preview.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Preview.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.Appearance.RowSeparator.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.RowSeparator.Options.UseFont = True
        Me.GridView1.Appearance.SelectedRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.SelectedRow.Options.UseFont = True
        Me.GridView1.Appearance.TopNewRow.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.TopNewRow.Options.UseFont = True
        Me.GridView1.GridControl = Me.GridEtiquetas
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.SmartVertScrollBar = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsFind.AlwaysVisible = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LSeleccioneEtiqueta
        '
        Me.LSeleccioneEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LSeleccioneEtiqueta.Appearance.Options.UseFont = True
        Me.LSeleccioneEtiqueta.Location = New System.Drawing.Point(16, 14)
        Me.LSeleccioneEtiqueta.Name = "LSeleccioneEtiqueta"
        Me.LSeleccioneEtiqueta.Size = New System.Drawing.Size(134, 19)
        Me.LSeleccioneEtiqueta.TabIndex = 5
        Me.LSeleccioneEtiqueta.Text = "Seleccione etiqueta"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.Image = CType(resources.GetObject("BCancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCancelar.Location = New System.Drawing.Point(555, 312)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(117, 46)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "Cancelar"
        '
        'LNombreEtiqueta
        '
        Me.LNombreEtiqueta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreEtiqueta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LNombreEtiqueta.Appearance.Options.UseFont = True
        Me.LNombreEtiqueta.Appearance.Options.UseTextOptions = True
        Me.LNombreEtiqueta.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LNombreEtiqueta.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNombreEtiqueta.Location = New System.Drawing.Point(213, 9)
        Me.LNombreEtiqueta.Name = "LNombreEtiqueta"
        Me.LNombreEtiqueta.Size = New System.Drawing.Size(118, 19)
        Me.LNombreEtiqueta.TabIndex = 4
        Me.LNombreEtiqueta.Text = "Nombre de etiqueta"
        '
        'LEtiquetadora
        '
        Me.LEtiquetadora.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LEtiquetadora.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LEtiquetadora.Appearance.Options.UseFont = True
        Me.LEtiquetadora.Appearance.Options.UseForeColor = True
        Me.LEtiquetadora.Location = New System.Drawing.Point(73, 36)
        Me.LEtiquetadora.Name = "LEtiquetadora"
        Me.LEtiquetadora.Size = New System.Drawing.Size(10, 19)
        Me.LEtiquetadora.TabIndex = 5
        Me.LEtiquetadora.Text = ".."
        '
        'LLMaquina
        '
        Me.LLMaquina.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLMaquina.Appearance.Options.UseFont = True
        Me.LLMaquina.Location = New System.Drawing.Point(7, 36)
        Me.LLMaquina.Name = "LLMaquina"
        Me.LLMaquina.Size = New System.Drawing.Size(59, 19)
        Me.LLMaquina.TabIndex = 6
        Me.LLMaquina.Text = "Máquina"
        '
        'LNombreMaquina
        '
        Me.LNombreMaquina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreMaquina.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LNombreMaquina.Appearance.Options.UseFont = True
        Me.LNombreMaquina.Appearance.Options.UseTextOptions = True
        Me.LNombreMaquina.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.LNombreMaquina.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNombreMaquina.Location = New System.Drawing.Point(115, 36)
        Me.LNombreMaquina.Name = "LNombreMaquina"
        Me.LNombreMaquina.Size = New System.Drawing.Size(222, 19)
        Me.LNombreMaquina.TabIndex = 7
        Me.LNombreMaquina.Text = "Nombre de máquina"
        '
        'LMaquinaOk
        '
        Me.LMaquinaOk.Appearance.BackColor = System.Drawing.Color.Red
        Me.LMaquinaOk.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LMaquinaOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.LMaquinaOk.Appearance.Options.UseBackColor = True
        Me.LMaquinaOk.Appearance.Options.UseFont = True
        Me.LMaquinaOk.Appearance.Options.UseForeColor = True
        Me.LMaquinaOk.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LMaquinaOk.Location = New System.Drawing.Point(94, 42)
        Me.LMaquinaOk.Name = "LMaquinaOk"
        Me.LMaquinaOk.Size = New System.Drawing.Size(10, 10)
        Me.LMaquinaOk.TabIndex = 8
        '
        'StrEtiquetado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LMaquinaOk)
        Me.Controls.Add(Me.LNombreMaquina)
        Me.Controls.Add(Me.LLMaquina)
        Me.Controls.Add(Me.LEtiquetadora)
        Me.Controls.Add(Me.LNombreEtiqueta)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.LEstado)
        Me.Controls.Add(Me.BEtiqueta)
        Me.Controls.Add(Me.LEtiqueta)
        Me.MinimumSize = New System.Drawing.Size(200, 38)
        Me.Name = "StrEtiquetado"
        Me.Size = New System.Drawing.Size(343, 65)
        CType(Me.FlyoutPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanel1.ResumeLayout(False)
        CType(Me.FlyoutPanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlyoutPanelControl1.ResumeLayout(False)
        Me.FlyoutPanelControl1.PerformLayout()
        CType(Me.CoEtiquetadora.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridEtiquetas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LEtiqueta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BEtiqueta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LEstado As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents CoEtiquetadora As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LLEtiquetadora As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridEtiquetas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LSeleccioneEtiqueta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEditarEtiqueta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMaestroEtiquetas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LNombreEtiqueta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LEtiquetadora As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLMaquina As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNombreMaquina As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LMaquinaOk As DevExpress.XtraEditors.LabelControl

End Class
