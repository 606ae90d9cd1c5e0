Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTpvCaja
#Region "Código generado por el Diseñador de Windows Forms "
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public Sub New()
        MyBase.New()
        'Llamada necesaria para el Diseñador de Windows Form.
        InitializeComponent()
    End Sub
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Requerido por el Diseñador de Windows Forms
    'Puede modificarse utilizando el Diseñador de Windows Forms.
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTpvCaja))
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.TIdCobro = New System.Windows.Forms.TextBox()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.FrFechasProd_1 = New System.Windows.Forms.GroupBox()
        Me.LTotal = New System.Windows.Forms.Label()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.BCaja = New System.Windows.Forms.Button()
        Me.TCaja = New System.Windows.Forms.TextBox()
        Me.LCaja = New System.Windows.Forms.Label()
        Me.FrFechasProd_0 = New System.Windows.Forms.GroupBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BLista = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.FrFechasProd_1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrFechasProd_0.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.TIdCobro)
        Me.Frame2.Controls.Add(Me.LFecha_2)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(405, 54)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(4)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(183, 80)
        Me.Frame2.TabIndex = 26
        Me.Frame2.TabStop = False
        '
        'TIdCobro
        '
        Me.TIdCobro.AcceptsReturn = True
        Me.TIdCobro.BackColor = System.Drawing.SystemColors.Window
        Me.TIdCobro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIdCobro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIdCobro.Location = New System.Drawing.Point(53, 25)
        Me.TIdCobro.Margin = New System.Windows.Forms.Padding(4)
        Me.TIdCobro.MaxLength = 0
        Me.TIdCobro.Name = "TIdCobro"
        Me.TIdCobro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIdCobro.Size = New System.Drawing.Size(123, 23)
        Me.TIdCobro.TabIndex = 19
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(5, 30)
        Me.LFecha_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(46, 17)
        Me.LFecha_2.TabIndex = 20
        Me.LFecha_2.Text = "Cobro"
        '
        'FrFechasProd_1
        '
        Me.FrFechasProd_1.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechasProd_1.Controls.Add(Me.LTotal)
        Me.FrFechasProd_1.Controls.Add(Me.LFecha_3)
        Me.FrFechasProd_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_1.Location = New System.Drawing.Point(597, 54)
        Me.FrFechasProd_1.Margin = New System.Windows.Forms.Padding(4)
        Me.FrFechasProd_1.Name = "FrFechasProd_1"
        Me.FrFechasProd_1.Padding = New System.Windows.Forms.Padding(4)
        Me.FrFechasProd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_1.Size = New System.Drawing.Size(194, 80)
        Me.FrFechasProd_1.TabIndex = 25
        Me.FrFechasProd_1.TabStop = False
        '
        'LTotal
        '
        Me.LTotal.BackColor = System.Drawing.SystemColors.Control
        Me.LTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTotal.Location = New System.Drawing.Point(5, 44)
        Me.LTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTotal.Name = "LTotal"
        Me.LTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTotal.Size = New System.Drawing.Size(183, 30)
        Me.LTotal.TabIndex = 17
        Me.LTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(8, 25)
        Me.LFecha_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(40, 17)
        Me.LFecha_3.TabIndex = 16
        Me.LFecha_3.Text = "Total"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.BCaja)
        Me.Frame1.Controls.Add(Me.TCaja)
        Me.Frame1.Controls.Add(Me.LCaja)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(16, 54)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(4)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(183, 80)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "CAJA"
        '
        'BCaja
        '
        Me.BCaja.BackColor = System.Drawing.SystemColors.Control
        Me.BCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCaja.Location = New System.Drawing.Point(144, 25)
        Me.BCaja.Margin = New System.Windows.Forms.Padding(4)
        Me.BCaja.Name = "BCaja"
        Me.BCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCaja.Size = New System.Drawing.Size(34, 26)
        Me.BCaja.TabIndex = 10
        Me.BCaja.Text = "..."
        Me.BCaja.UseVisualStyleBackColor = False
        '
        'TCaja
        '
        Me.TCaja.AcceptsReturn = True
        Me.TCaja.BackColor = System.Drawing.SystemColors.Window
        Me.TCaja.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCaja.Enabled = False
        Me.TCaja.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCaja.Location = New System.Drawing.Point(5, 25)
        Me.TCaja.Margin = New System.Windows.Forms.Padding(4)
        Me.TCaja.MaxLength = 0
        Me.TCaja.Name = "TCaja"
        Me.TCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCaja.Size = New System.Drawing.Size(134, 23)
        Me.TCaja.TabIndex = 9
        '
        'LCaja
        '
        Me.LCaja.BackColor = System.Drawing.SystemColors.Control
        Me.LCaja.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCaja.Location = New System.Drawing.Point(5, 54)
        Me.LCaja.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCaja.Name = "LCaja"
        Me.LCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCaja.Size = New System.Drawing.Size(172, 21)
        Me.LCaja.TabIndex = 11
        '
        'FrFechasProd_0
        '
        Me.FrFechasProd_0.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_0)
        Me.FrFechasProd_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_0.Location = New System.Drawing.Point(208, 54)
        Me.FrFechasProd_0.Margin = New System.Windows.Forms.Padding(4)
        Me.FrFechasProd_0.Name = "FrFechasProd_0"
        Me.FrFechasProd_0.Padding = New System.Windows.Forms.Padding(4)
        Me.FrFechasProd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_0.Size = New System.Drawing.Size(194, 80)
        Me.FrFechasProd_0.TabIndex = 20
        Me.FrFechasProd_0.TabStop = False
        Me.FrFechasProd_0.Text = "Filtro por FECHAS"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(149, 50)
        Me.BFecha_1.Margin = New System.Windows.Forms.Padding(4)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(34, 26)
        Me.BFecha_1.TabIndex = 5
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(149, 20)
        Me.BFecha_0.Margin = New System.Windows.Forms.Padding(4)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(34, 26)
        Me.BFecha_0.TabIndex = 4
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(53, 50)
        Me.TFecha_1.Margin = New System.Windows.Forms.Padding(4)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(91, 23)
        Me.TFecha_1.TabIndex = 3
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(53, 20)
        Me.TFecha_0.Margin = New System.Windows.Forms.Padding(4)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(91, 23)
        Me.TFecha_0.TabIndex = 2
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(5, 54)
        Me.LFecha_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(38, 17)
        Me.LFecha_1.TabIndex = 7
        Me.LFecha_1.Text = "Final"
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(5, 25)
        Me.LFecha_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(43, 17)
        Me.LFecha_0.TabIndex = 6
        Me.LFecha_0.Text = "Inicial"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(804, 9)
        Me.BCerrar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(99, 41)
        Me.BCerrar.TabIndex = 19
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(16, 142)
        Me.LV.Margin = New System.Windows.Forms.Padding(4)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(887, 349)
        Me.LV.TabIndex = 24
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(689, 20)
        Me.LInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(108, 21)
        Me.LInfo.TabIndex = 22
        Me.LInfo.Text = ".."
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = CType(resources.GetObject("BCopiar.Image"), System.Drawing.Image)
        Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCopiar.Location = New System.Drawing.Point(150, 9)
        Me.BCopiar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(107, 41)
        Me.BCopiar.TabIndex = 108
        Me.BCopiar.Text = "Copiar lista"
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'BLista
        '
        Me.BLista.BackColor = System.Drawing.SystemColors.Control
        Me.BLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLista.Image = CType(resources.GetObject("BLista.Image"), System.Drawing.Image)
        Me.BLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BLista.Location = New System.Drawing.Point(16, 9)
        Me.BLista.Margin = New System.Windows.Forms.Padding(4)
        Me.BLista.Name = "BLista"
        Me.BLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLista.Size = New System.Drawing.Size(124, 41)
        Me.BLista.TabIndex = 107
        Me.BLista.Text = "Rehacer lista"
        Me.BLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BLista.UseVisualStyleBackColor = False
        '
        'FTpvCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(920, 502)
        Me.Controls.Add(Me.BCopiar)
        Me.Controls.Add(Me.BLista)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.FrFechasProd_1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.FrFechasProd_0)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LInfo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FTpvCaja"
        Me.Text = "Consulta saldos caja"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.FrFechasProd_1.ResumeLayout(False)
        Me.FrFechasProd_1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrFechasProd_0.ResumeLayout(False)
        Me.FrFechasProd_0.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents TIdCobro As System.Windows.Forms.TextBox
    Public WithEvents LFecha_2 As System.Windows.Forms.Label
    Public WithEvents FrFechasProd_1 As System.Windows.Forms.GroupBox
    Public WithEvents LTotal As System.Windows.Forms.Label
    Public WithEvents LFecha_3 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents BCaja As System.Windows.Forms.Button
    Public WithEvents TCaja As System.Windows.Forms.TextBox
    Public WithEvents LCaja As System.Windows.Forms.Label
    Public WithEvents FrFechasProd_0 As System.Windows.Forms.GroupBox
    Public WithEvents BFecha_1 As System.Windows.Forms.Button
    Public WithEvents BFecha_0 As System.Windows.Forms.Button
    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents BCopiar As System.Windows.Forms.Button
    Public WithEvents BLista As System.Windows.Forms.Button
#End Region
End Class
End Namespace
