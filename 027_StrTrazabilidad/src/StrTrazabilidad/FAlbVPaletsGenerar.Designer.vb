Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbVPaletsGenerar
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
        Me.GrPedidos = New System.Windows.Forms.GroupBox()
        Me.TPedidos = New System.Windows.Forms.TextBox()
        Me.GrCriterios = New System.Windows.Forms.GroupBox()
        Me.BArticulos = New System.Windows.Forms.Button()
        Me.BEnvases = New System.Windows.Forms.Button()
        Me.TNColumnas = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BGenerar = New System.Windows.Forms.Button()
        Me.GrProceso = New System.Windows.Forms.GroupBox()
        Me.Lista = New System.Windows.Forms.ListBox()
        Me.GrPedidos.SuspendLayout()
        Me.GrCriterios.SuspendLayout()
        Me.GrProceso.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrPedidos
        '
        Me.GrPedidos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrPedidos.Controls.Add(Me.TPedidos)
        Me.GrPedidos.Location = New System.Drawing.Point(12, 12)
        Me.GrPedidos.Name = "GrPedidos"
        Me.GrPedidos.Size = New System.Drawing.Size(560, 100)
        Me.GrPedidos.TabIndex = 0
        Me.GrPedidos.TabStop = False
        Me.GrPedidos.Text = "Código de los pedidos"
        '
        'TPedidos
        '
        Me.TPedidos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPedidos.Location = New System.Drawing.Point(6, 19)
        Me.TPedidos.Multiline = True
        Me.TPedidos.Name = "TPedidos"
        Me.TPedidos.Size = New System.Drawing.Size(548, 75)
        Me.TPedidos.TabIndex = 0
        '
        'GrCriterios
        '
        Me.GrCriterios.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCriterios.Controls.Add(Me.BArticulos)
        Me.GrCriterios.Controls.Add(Me.BEnvases)
        Me.GrCriterios.Controls.Add(Me.TNColumnas)
        Me.GrCriterios.Controls.Add(Me.Label1)
        Me.GrCriterios.Location = New System.Drawing.Point(12, 121)
        Me.GrCriterios.Name = "GrCriterios"
        Me.GrCriterios.Size = New System.Drawing.Size(560, 100)
        Me.GrCriterios.TabIndex = 1
        Me.GrCriterios.TabStop = False
        Me.GrCriterios.Text = "Criterios de generación"
        '
        'BArticulos
        '
        Me.BArticulos.Location = New System.Drawing.Point(9, 59)
        Me.BArticulos.Name = "BArticulos"
        Me.BArticulos.Size = New System.Drawing.Size(209, 23)
        Me.BArticulos.TabIndex = 3
        Me.BArticulos.Text = "Envases asociados  a cada artículo"
        Me.BArticulos.UseVisualStyleBackColor = True
        '
        'BEnvases
        '
        Me.BEnvases.Location = New System.Drawing.Point(9, 30)
        Me.BEnvases.Name = "BEnvases"
        Me.BEnvases.Size = New System.Drawing.Size(209, 23)
        Me.BEnvases.TabIndex = 2
        Me.BEnvases.Text = "Definición de cajas"
        Me.BEnvases.UseVisualStyleBackColor = True
        '
        'TNColumnas
        '
        Me.TNColumnas.Enabled = False
        Me.TNColumnas.Location = New System.Drawing.Point(448, 33)
        Me.TNColumnas.Name = "TNColumnas"
        Me.TNColumnas.Size = New System.Drawing.Size(67, 20)
        Me.TNColumnas.TabIndex = 1
        Me.TNColumnas.Text = "4"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(240, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(202, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Por defecto: Número de columnas / palet"
        '
        'BGenerar
        '
        Me.BGenerar.Image = My.Resources.Imagenes.services
        Me.BGenerar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BGenerar.Location = New System.Drawing.Point(21, 227)
        Me.BGenerar.Name = "BGenerar"
        Me.BGenerar.Size = New System.Drawing.Size(209, 40)
        Me.BGenerar.TabIndex = 2
        Me.BGenerar.Text = "Generar previsión de palets"
        Me.BGenerar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BGenerar.UseVisualStyleBackColor = True
        '
        'GrProceso
        '
        Me.GrProceso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrProceso.Controls.Add(Me.Lista)
        Me.GrProceso.Location = New System.Drawing.Point(12, 273)
        Me.GrProceso.Name = "GrProceso"
        Me.GrProceso.Size = New System.Drawing.Size(560, 281)
        Me.GrProceso.TabIndex = 3
        Me.GrProceso.TabStop = False
        Me.GrProceso.Text = "Proceso"
        '
        'Lista
        '
        Me.Lista.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Lista.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lista.FormattingEnabled = True
        Me.Lista.ItemHeight = 14
        Me.Lista.Location = New System.Drawing.Point(9, 19)
        Me.Lista.Name = "Lista"
        Me.Lista.Size = New System.Drawing.Size(545, 242)
        Me.Lista.TabIndex = 0
        '
        'FAlbVPaletsGenerar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 566)
        Me.Controls.Add(Me.GrProceso)
        Me.Controls.Add(Me.BGenerar)
        Me.Controls.Add(Me.GrCriterios)
        Me.Controls.Add(Me.GrPedidos)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FAlbVPaletsGenerar"
        Me.Text = "Generación de palets previstos en pedidos de venta"
        Me.GrPedidos.ResumeLayout(False)
        Me.GrPedidos.PerformLayout()
        Me.GrCriterios.ResumeLayout(False)
        Me.GrCriterios.PerformLayout()
        Me.GrProceso.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrPedidos As GroupBox
    Friend WithEvents TPedidos As TextBox
    Friend WithEvents GrCriterios As GroupBox
    Friend WithEvents BGenerar As Button
    Friend WithEvents GrProceso As GroupBox
    Friend WithEvents TNColumnas As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents BEnvases As Button
    Friend WithEvents Lista As ListBox
    Friend WithEvents BArticulos As Button
End Class
End Namespace
