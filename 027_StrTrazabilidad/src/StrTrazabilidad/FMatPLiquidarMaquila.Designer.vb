Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatPLiquidarMaquila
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
        Me.GrEmpresas = New System.Windows.Forms.GroupBox()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TSerieC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TSerieV = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TEmpresaCompra = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TEmpresaVende = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_GenerarLiquidaciones = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LPartida = New System.Windows.Forms.Label()
        Me.TKgsPartida = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TUdsPartida = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TPartida = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StrGrLineas = New StrControles.StrGrid()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.GrEmpresas.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrEmpresas
        '
        Me.GrEmpresas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrEmpresas.Controls.Add(Me.TFecha)
        Me.GrEmpresas.Controls.Add(Me.Label11)
        Me.GrEmpresas.Controls.Add(Me.TProveedor)
        Me.GrEmpresas.Controls.Add(Me.Label10)
        Me.GrEmpresas.Controls.Add(Me.TCliente)
        Me.GrEmpresas.Controls.Add(Me.Label9)
        Me.GrEmpresas.Controls.Add(Me.TSerieC)
        Me.GrEmpresas.Controls.Add(Me.Label8)
        Me.GrEmpresas.Controls.Add(Me.TSerieV)
        Me.GrEmpresas.Controls.Add(Me.Label7)
        Me.GrEmpresas.Controls.Add(Me.TEmpresaCompra)
        Me.GrEmpresas.Controls.Add(Me.Label2)
        Me.GrEmpresas.Controls.Add(Me.TEmpresaVende)
        Me.GrEmpresas.Controls.Add(Me.Label1)
        Me.GrEmpresas.Location = New System.Drawing.Point(12, 42)
        Me.GrEmpresas.Name = "GrEmpresas"
        Me.GrEmpresas.Size = New System.Drawing.Size(692, 105)
        Me.GrEmpresas.TabIndex = 0
        Me.GrEmpresas.TabStop = False
        Me.GrEmpresas.Text = "Empresas"
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(242, 77)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(100, 20)
        Me.TFecha.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(123, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(109, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Fecha de las facturas"
        '
        'TProveedor
        '
        Me.TProveedor.Location = New System.Drawing.Point(515, 51)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Size = New System.Drawing.Size(100, 20)
        Me.TProveedor.TabIndex = 11
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(453, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Proveedor"
        '
        'TCliente
        '
        Me.TCliente.Location = New System.Drawing.Point(515, 25)
        Me.TCliente.Name = "TCliente"
        Me.TCliente.Size = New System.Drawing.Size(100, 20)
        Me.TCliente.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(453, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Cliente"
        '
        'TSerieC
        '
        Me.TSerieC.Location = New System.Drawing.Point(401, 51)
        Me.TSerieC.Name = "TSerieC"
        Me.TSerieC.Size = New System.Drawing.Size(35, 20)
        Me.TSerieC.TabIndex = 7
        Me.TSerieC.Text = "MQ"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(349, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Serie fra"
        '
        'TSerieV
        '
        Me.TSerieV.Location = New System.Drawing.Point(401, 25)
        Me.TSerieV.Name = "TSerieV"
        Me.TSerieV.Size = New System.Drawing.Size(35, 20)
        Me.TSerieV.TabIndex = 5
        Me.TSerieV.Text = "MQ"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(349, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Serie fra"
        '
        'TEmpresaCompra
        '
        Me.TEmpresaCompra.Location = New System.Drawing.Point(242, 51)
        Me.TEmpresaCompra.Name = "TEmpresaCompra"
        Me.TEmpresaCompra.Size = New System.Drawing.Size(100, 20)
        Me.TEmpresaCompra.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(206, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Empresa que contrata el servicio (Compra)"
        '
        'TEmpresaVende
        '
        Me.TEmpresaVende.Location = New System.Drawing.Point(242, 25)
        Me.TEmpresaVende.Name = "TEmpresaVende"
        Me.TEmpresaVende.Size = New System.Drawing.Size(100, 20)
        Me.TEmpresaVende.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Empresa que realiza el servicio (Venta)"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_GenerarLiquidaciones, Me.ToolStripSeparator1, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(716, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_GenerarLiquidaciones
        '
        Me.TSB_GenerarLiquidaciones.Image = My.Resources.Imagenes.services
        Me.TSB_GenerarLiquidaciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GenerarLiquidaciones.Name = "TSB_GenerarLiquidaciones"
        Me.TSB_GenerarLiquidaciones.Size = New System.Drawing.Size(129, 22)
        Me.TSB_GenerarLiquidaciones.Text = "Generar liquidaciones"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LPartida)
        Me.GroupBox1.Controls.Add(Me.TKgsPartida)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TUdsPartida)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TPartida)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(692, 109)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos totales de la partida"
        '
        'LPartida
        '
        Me.LPartida.AutoSize = True
        Me.LPartida.Location = New System.Drawing.Point(163, 28)
        Me.LPartida.Name = "LPartida"
        Me.LPartida.Size = New System.Drawing.Size(16, 13)
        Me.LPartida.TabIndex = 6
        Me.LPartida.Text = "..."
        '
        'TKgsPartida
        '
        Me.TKgsPartida.Location = New System.Drawing.Point(242, 77)
        Me.TKgsPartida.Name = "TKgsPartida"
        Me.TKgsPartida.Size = New System.Drawing.Size(100, 20)
        Me.TKgsPartida.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(206, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Kgs"
        '
        'TUdsPartida
        '
        Me.TUdsPartida.Location = New System.Drawing.Point(242, 51)
        Me.TUdsPartida.Name = "TUdsPartida"
        Me.TUdsPartida.Size = New System.Drawing.Size(100, 20)
        Me.TUdsPartida.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(206, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Uds"
        '
        'TPartida
        '
        Me.TPartida.Location = New System.Drawing.Point(242, 25)
        Me.TPartida.Name = "TPartida"
        Me.TPartida.Size = New System.Drawing.Size(426, 20)
        Me.TPartida.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(136, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Denominación de la partida"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.StrGrLineas)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 274)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(692, 158)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Conceptos a facturar"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(132, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "  {UDS}   {KGS}"
        '
        'StrGrLineas
        '
        Me.StrGrLineas.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrLineas.Location = New System.Drawing.Point(15, 32)
        Me.StrGrLineas.MostrarPanelInferior = False
        Me.StrGrLineas.MostrarPanelSuperior = False
        Me.StrGrLineas.Name = "StrGrLineas"
        Me.StrGrLineas.PieActualizacionAutomatica = False
        Me.StrGrLineas.Size = New System.Drawing.Size(653, 135)
        Me.StrGrLineas.TabIndex = 17
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'FMatPLiquidarMaquila
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 444)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrEmpresas)
        Me.Name = "FMatPLiquidarMaquila"
        Me.Text = "Liquidación servicio de sacrificio"
        Me.GrEmpresas.ResumeLayout(False)
        Me.GrEmpresas.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrEmpresas As System.Windows.Forms.GroupBox
    Friend WithEvents TEmpresaCompra As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TEmpresaVende As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_GenerarLiquidaciones As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TKgsPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TUdsPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LPartida As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents StrGrLineas As StrControles.StrGrid
    Friend WithEvents TSerieC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TSerieV As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
End Class
End Namespace
