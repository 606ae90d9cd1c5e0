<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEmpresaSeleccionar
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BConectar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColEmpresa = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColVersion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BComprobarSeleccion = New System.Windows.Forms.Button()
        Me.ChMulti = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'BConectar
        '
        Me.BConectar.Location = New System.Drawing.Point(27, 12)
        Me.BConectar.Name = "BConectar"
        Me.BConectar.Size = New System.Drawing.Size(118, 23)
        Me.BConectar.TabIndex = 0
        Me.BConectar.Text = "(F5) Rehacer lista"
        Me.BConectar.UseVisualStyleBackColor = True
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.Location = New System.Drawing.Point(66, 308)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(75, 26)
        Me.BAceptar.TabIndex = 2
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = True
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Location = New System.Drawing.Point(173, 308)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(75, 26)
        Me.BCancelar.TabIndex = 3
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'LInfo
        '
        Me.LInfo.AutoSize = True
        Me.LInfo.Location = New System.Drawing.Point(24, 47)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(77, 13)
        Me.LInfo.TabIndex = 4
        Me.LInfo.Text = "Desconectado"
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColEmpresa, Me.ColVersion})
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(27, 43)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(244, 251)
        Me.LV.TabIndex = 5
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColEmpresa
        '
        Me.ColEmpresa.Text = "Empresas"
        Me.ColEmpresa.Width = 149
        '
        'ColVersion
        '
        Me.ColVersion.Text = "Versión"
        '
        'BComprobarSeleccion
        '
        Me.BComprobarSeleccion.Location = New System.Drawing.Point(196, 12)
        Me.BComprobarSeleccion.Name = "BComprobarSeleccion"
        Me.BComprobarSeleccion.Size = New System.Drawing.Size(76, 23)
        Me.BComprobarSeleccion.TabIndex = 6
        Me.BComprobarSeleccion.Text = "Comprobar"
        Me.BComprobarSeleccion.UseVisualStyleBackColor = True
        Me.BComprobarSeleccion.Visible = False
        '
        'ChMulti
        '
        Me.ChMulti.AutoSize = True
        Me.ChMulti.Location = New System.Drawing.Point(151, 16)
        Me.ChMulti.Name = "ChMulti"
        Me.ChMulti.Size = New System.Drawing.Size(93, 17)
        Me.ChMulti.TabIndex = 7
        Me.ChMulti.Text = "Multiselección"
        Me.ChMulti.UseVisualStyleBackColor = True
        '
        'FEmpresaSeleccionar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(298, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChMulti)
        Me.Controls.Add(Me.BComprobarSeleccion)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BConectar)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(272, 300)
        Me.Name = "FEmpresaSeleccionar"
        Me.Text = "Selección de empresa"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BConectar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ColEmpresa As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents BComprobarSeleccion As System.Windows.Forms.Button
    Friend WithEvents ChMulti As System.Windows.Forms.CheckBox
End Class
