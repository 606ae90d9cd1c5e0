<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOpLectorExpComprArticulos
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


    'Nota: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOpLectorExpComprArticulos))
        Me.LVRES = New System.Windows.Forms.ListView()
        Me.ColResArticulo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColResNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColResUds = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColId = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColArticulo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColNombre = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LVRES
        '
        Me.LVRES.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVRES.BackColor = System.Drawing.SystemColors.Window
        Me.LVRES.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColResArticulo, Me.ColResNombre, Me.ColResUds})
        Me.LVRES.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVRES.FullRowSelect = True
        Me.LVRES.GridLines = True
        Me.LVRES.HideSelection = False
        Me.LVRES.Location = New System.Drawing.Point(14, 280)
        Me.LVRES.Name = "LVRES"
        Me.LVRES.Size = New System.Drawing.Size(580, 140)
        Me.LVRES.TabIndex = 9
        Me.LVRES.TabStop = False
        Me.LVRES.UseCompatibleStateImageBehavior = False
        Me.LVRES.View = System.Windows.Forms.View.Details
        '
        'ColResArticulo
        '
        Me.ColResArticulo.Text = "ARTICULO"
        Me.ColResArticulo.Width = 88
        '
        'ColResNombre
        '
        Me.ColResNombre.Text = "NOMBRE"
        Me.ColResNombre.Width = 332
        '
        'ColResUds
        '
        Me.ColResUds.Text = "UDS"
        Me.ColResUds.Width = 96
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(92, 15)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(502, 32)
        Me.TId.TabIndex = 7
        '
        'LV
        '
        Me.LV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColId, Me.ColArticulo, Me.ColNombre})
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(14, 56)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(580, 205)
        Me.LV.TabIndex = 8
        Me.LV.TabStop = False
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColId
        '
        Me.ColId.Text = "ID"
        Me.ColId.Width = 140
        '
        'ColArticulo
        '
        Me.ColArticulo.Text = "ARTICULO"
        Me.ColArticulo.Width = 85
        '
        'ColNombre
        '
        Me.ColNombre.Text = "NOMBRE"
        Me.ColNombre.Width = 296
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(14, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(72, 24)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "F1 - ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(14, 264)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "RESUMEN"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(344, 430)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(210, 43)
        Me.BCancelar.TabIndex = 12
        Me.BCancelar.TabStop = False
        Me.BCancelar.Text = "Esc - CANCELAR"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAceptar.Location = New System.Drawing.Point(82, 430)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(225, 43)
        Me.BAceptar.TabIndex = 11
        Me.BAceptar.TabStop = False
        Me.BAceptar.Text = "F3 - ACEPTAR Y EXPEDIR"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FExpedicionesLectorComprobar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(604, 485)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.LVRES)
        Me.Controls.Add(Me.TId)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Name = "FExpedicionesLectorComprobar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobar artículos de expedición"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#Region "EVENTOS"
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents LVRES As System.Windows.Forms.ListView
    Public WithEvents ColResArticulo As System.Windows.Forms.ColumnHeader
    Public WithEvents ColResNombre As System.Windows.Forms.ColumnHeader
    Public WithEvents ColResUds As System.Windows.Forms.ColumnHeader
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents ColId As System.Windows.Forms.ColumnHeader
    Public WithEvents ColArticulo As System.Windows.Forms.ColumnHeader
    Public WithEvents ColNombre As System.Windows.Forms.ColumnHeader
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region
End Class
