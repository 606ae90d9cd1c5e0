Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLiquidacionPagos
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
        Me.BImprimir_4 = New System.Windows.Forms.Button()
        Me.BImprimir_3 = New System.Windows.Forms.Button()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.OExp_0 = New System.Windows.Forms.RadioButton()
        Me.OExp_1 = New System.Windows.Forms.RadioButton()
        Me.OExp_2 = New System.Windows.Forms.RadioButton()
        Me.BExportar = New System.Windows.Forms.Button()
        Me.BImprimir_2 = New System.Windows.Forms.Button()
        Me.BImprimir_1 = New System.Windows.Forms.Button()
        Me.BConfImpr = New System.Windows.Forms.Button()
        Me.BImprimir_0 = New System.Windows.Forms.Button()
        Me.BLista = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.OOrden_6 = New System.Windows.Forms.RadioButton()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.TFecha_2 = New System.Windows.Forms.TextBox()
        Me.OOrden_5 = New System.Windows.Forms.RadioButton()
        Me.TFecha_3 = New System.Windows.Forms.TextBox()
        Me.BBanco = New System.Windows.Forms.Button()
        Me.bmp = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.TBanco = New System.Windows.Forms.TextBox()
        Me.TMedioPago = New System.Windows.Forms.TextBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.OOrden_4 = New System.Windows.Forms.RadioButton()
        Me.OOrden_3 = New System.Windows.Forms.RadioButton()
        Me.OOrden_2 = New System.Windows.Forms.RadioButton()
        Me.OOrden_1 = New System.Windows.Forms.RadioButton()
        Me.OOrden_0 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LSaldoMax = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LImporteEur = New System.Windows.Forms.Label()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BImprimir_4
        '
        Me.BImprimir_4.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir_4.Location = New System.Drawing.Point(503, 184)
        Me.BImprimir_4.Name = "BImprimir_4"
        Me.BImprimir_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir_4.Size = New System.Drawing.Size(164, 25)
        Me.BImprimir_4.TabIndex = 53
        Me.BImprimir_4.Text = "Periodos medios de pago"
        Me.BImprimir_4.UseVisualStyleBackColor = False
        '
        'BImprimir_3
        '
        Me.BImprimir_3.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir_3.Location = New System.Drawing.Point(503, 156)
        Me.BImprimir_3.Name = "BImprimir_3"
        Me.BImprimir_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir_3.Size = New System.Drawing.Size(164, 25)
        Me.BImprimir_3.TabIndex = 52
        Me.BImprimir_3.Text = "Periodos m.p. resumen"
        Me.BImprimir_3.UseVisualStyleBackColor = False
        '
        'BBorrar
        '
        Me.BBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar.Location = New System.Drawing.Point(331, 124)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar.Size = New System.Drawing.Size(85, 25)
        Me.BBorrar.TabIndex = 51
        Me.BBorrar.Text = "Borrar actual"
        Me.BBorrar.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.OExp_0)
        Me.Frame2.Controls.Add(Me.OExp_1)
        Me.Frame2.Controls.Add(Me.OExp_2)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(327, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(169, 67)
        Me.Frame2.TabIndex = 50
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Exportación"
        '
        'OExp_0
        '
        Me.OExp_0.AutoSize = True
        Me.OExp_0.BackColor = System.Drawing.SystemColors.Control
        Me.OExp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OExp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OExp_0.Location = New System.Drawing.Point(8, 16)
        Me.OExp_0.Name = "OExp_0"
        Me.OExp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OExp_0.Size = New System.Drawing.Size(157, 17)
        Me.OExp_0.TabIndex = 30
        Me.OExp_0.TabStop = True
        Me.OExp_0.Text = "Sólo pendientes de exportar"
        Me.OExp_0.UseVisualStyleBackColor = False
        '
        'OExp_1
        '
        Me.OExp_1.AutoSize = True
        Me.OExp_1.BackColor = System.Drawing.SystemColors.Control
        Me.OExp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OExp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OExp_1.Location = New System.Drawing.Point(8, 32)
        Me.OExp_1.Name = "OExp_1"
        Me.OExp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OExp_1.Size = New System.Drawing.Size(101, 17)
        Me.OExp_1.TabIndex = 29
        Me.OExp_1.TabStop = True
        Me.OExp_1.Text = "Sólo exportados"
        Me.OExp_1.UseVisualStyleBackColor = False
        '
        'OExp_2
        '
        Me.OExp_2.AutoSize = True
        Me.OExp_2.BackColor = System.Drawing.SystemColors.Control
        Me.OExp_2.Checked = True
        Me.OExp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OExp_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OExp_2.Location = New System.Drawing.Point(8, 48)
        Me.OExp_2.Name = "OExp_2"
        Me.OExp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OExp_2.Size = New System.Drawing.Size(55, 17)
        Me.OExp_2.TabIndex = 28
        Me.OExp_2.TabStop = True
        Me.OExp_2.Text = "Todos"
        Me.OExp_2.UseVisualStyleBackColor = False
        '
        'BExportar
        '
        Me.BExportar.BackColor = System.Drawing.SystemColors.Control
        Me.BExportar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BExportar.Enabled = False
        Me.BExportar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BExportar.Location = New System.Drawing.Point(331, 93)
        Me.BExportar.Name = "BExportar"
        Me.BExportar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BExportar.Size = New System.Drawing.Size(85, 25)
        Me.BExportar.TabIndex = 49
        Me.BExportar.Text = "Exportar"
        Me.BExportar.UseVisualStyleBackColor = False
        '
        'BImprimir_2
        '
        Me.BImprimir_2.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir_2.Enabled = False
        Me.BImprimir_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir_2.Location = New System.Drawing.Point(503, 128)
        Me.BImprimir_2.Name = "BImprimir_2"
        Me.BImprimir_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir_2.Size = New System.Drawing.Size(164, 25)
        Me.BImprimir_2.TabIndex = 48
        Me.BImprimir_2.Text = "Imprimir pagares"
        Me.BImprimir_2.UseVisualStyleBackColor = False
        '
        'BImprimir_1
        '
        Me.BImprimir_1.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir_1.Enabled = False
        Me.BImprimir_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir_1.Location = New System.Drawing.Point(503, 100)
        Me.BImprimir_1.Name = "BImprimir_1"
        Me.BImprimir_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir_1.Size = New System.Drawing.Size(164, 25)
        Me.BImprimir_1.TabIndex = 47
        Me.BImprimir_1.Text = "Imprimir ordenes de pagos"
        Me.BImprimir_1.UseVisualStyleBackColor = False
        '
        'BConfImpr
        '
        Me.BConfImpr.BackColor = System.Drawing.SystemColors.Control
        Me.BConfImpr.Cursor = System.Windows.Forms.Cursors.Default
        Me.BConfImpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BConfImpr.Location = New System.Drawing.Point(668, 72)
        Me.BConfImpr.Name = "BConfImpr"
        Me.BConfImpr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BConfImpr.Size = New System.Drawing.Size(22, 25)
        Me.BConfImpr.TabIndex = 46
        Me.BConfImpr.Text = "..."
        Me.BConfImpr.UseVisualStyleBackColor = False
        '
        'BImprimir_0
        '
        Me.BImprimir_0.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir_0.Enabled = False
        Me.BImprimir_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir_0.Location = New System.Drawing.Point(503, 72)
        Me.BImprimir_0.Name = "BImprimir_0"
        Me.BImprimir_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir_0.Size = New System.Drawing.Size(164, 25)
        Me.BImprimir_0.TabIndex = 45
        Me.BImprimir_0.Text = "&Imprimir relación de pagos"
        Me.BImprimir_0.UseVisualStyleBackColor = False
        '
        'BLista
        '
        Me.BLista.BackColor = System.Drawing.SystemColors.Control
        Me.BLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLista.Location = New System.Drawing.Point(11, 180)
        Me.BLista.Name = "BLista"
        Me.BLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLista.Size = New System.Drawing.Size(117, 29)
        Me.BLista.TabIndex = 42
        Me.BLista.Text = "&Rehacer lista"
        Me.BLista.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.OOrden_6)
        Me.Frame1.Controls.Add(Me.TTercero)
        Me.Frame1.Controls.Add(Me.TFecha_2)
        Me.Frame1.Controls.Add(Me.OOrden_5)
        Me.Frame1.Controls.Add(Me.TFecha_3)
        Me.Frame1.Controls.Add(Me.BBanco)
        Me.Frame1.Controls.Add(Me.bmp)
        Me.Frame1.Controls.Add(Me.TFecha_1)
        Me.Frame1.Controls.Add(Me.TFecha_0)
        Me.Frame1.Controls.Add(Me.TBanco)
        Me.Frame1.Controls.Add(Me.TMedioPago)
        Me.Frame1.Controls.Add(Me.TId)
        Me.Frame1.Controls.Add(Me.OOrden_4)
        Me.Frame1.Controls.Add(Me.OOrden_3)
        Me.Frame1.Controls.Add(Me.OOrden_2)
        Me.Frame1.Controls.Add(Me.OOrden_1)
        Me.Frame1.Controls.Add(Me.OOrden_0)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(11, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(313, 161)
        Me.Frame1.TabIndex = 41
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Orden / Filtro"
        '
        'OOrden_6
        '
        Me.OOrden_6.AutoSize = True
        Me.OOrden_6.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_6.Location = New System.Drawing.Point(8, 140)
        Me.OOrden_6.Name = "OOrden_6"
        Me.OOrden_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_6.Size = New System.Drawing.Size(74, 17)
        Me.OOrden_6.TabIndex = 35
        Me.OOrden_6.TabStop = True
        Me.OOrden_6.Text = "Proveedor"
        Me.OOrden_6.UseVisualStyleBackColor = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(92, 138)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(69, 20)
        Me.TTercero.TabIndex = 34
        '
        'TFecha_2
        '
        Me.TFecha_2.AcceptsReturn = True
        Me.TFecha_2.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_2.Location = New System.Drawing.Point(124, 116)
        Me.TFecha_2.MaxLength = 0
        Me.TFecha_2.Name = "TFecha_2"
        Me.TFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_2.Size = New System.Drawing.Size(81, 20)
        Me.TFecha_2.TabIndex = 21
        '
        'OOrden_5
        '
        Me.OOrden_5.AutoSize = True
        Me.OOrden_5.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_5.Location = New System.Drawing.Point(8, 120)
        Me.OOrden_5.Name = "OOrden_5"
        Me.OOrden_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_5.Size = New System.Drawing.Size(121, 17)
        Me.OOrden_5.TabIndex = 19
        Me.OOrden_5.TabStop = True
        Me.OOrden_5.Text = "Creación            F>="
        Me.OOrden_5.UseVisualStyleBackColor = False
        '
        'TFecha_3
        '
        Me.TFecha_3.AcceptsReturn = True
        Me.TFecha_3.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_3.Location = New System.Drawing.Point(228, 116)
        Me.TFecha_3.MaxLength = 0
        Me.TFecha_3.Name = "TFecha_3"
        Me.TFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_3.Size = New System.Drawing.Size(81, 20)
        Me.TFecha_3.TabIndex = 18
        '
        'BBanco
        '
        Me.BBanco.BackColor = System.Drawing.SystemColors.Control
        Me.BBanco.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBanco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBanco.Location = New System.Drawing.Point(284, 58)
        Me.BBanco.Name = "BBanco"
        Me.BBanco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBanco.Size = New System.Drawing.Size(25, 20)
        Me.BBanco.TabIndex = 17
        Me.BBanco.Text = "..."
        Me.BBanco.UseVisualStyleBackColor = False
        '
        'bmp
        '
        Me.bmp.BackColor = System.Drawing.SystemColors.Control
        Me.bmp.Cursor = System.Windows.Forms.Cursors.Default
        Me.bmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bmp.Location = New System.Drawing.Point(284, 37)
        Me.bmp.Name = "bmp"
        Me.bmp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.bmp.Size = New System.Drawing.Size(25, 20)
        Me.bmp.TabIndex = 16
        Me.bmp.Text = "..."
        Me.bmp.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(228, 96)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(81, 20)
        Me.TFecha_1.TabIndex = 13
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(124, 96)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(81, 20)
        Me.TFecha_0.TabIndex = 12
        '
        'TBanco
        '
        Me.TBanco.AcceptsReturn = True
        Me.TBanco.BackColor = System.Drawing.SystemColors.Window
        Me.TBanco.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBanco.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TBanco.Location = New System.Drawing.Point(92, 58)
        Me.TBanco.MaxLength = 0
        Me.TBanco.Name = "TBanco"
        Me.TBanco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBanco.Size = New System.Drawing.Size(189, 20)
        Me.TBanco.TabIndex = 11
        '
        'TMedioPago
        '
        Me.TMedioPago.AcceptsReturn = True
        Me.TMedioPago.BackColor = System.Drawing.SystemColors.Window
        Me.TMedioPago.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMedioPago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMedioPago.Location = New System.Drawing.Point(92, 37)
        Me.TMedioPago.MaxLength = 0
        Me.TMedioPago.Name = "TMedioPago"
        Me.TMedioPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMedioPago.Size = New System.Drawing.Size(189, 20)
        Me.TMedioPago.TabIndex = 10
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(92, 16)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(217, 20)
        Me.TId.TabIndex = 9
        '
        'OOrden_4
        '
        Me.OOrden_4.AutoSize = True
        Me.OOrden_4.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_4.Location = New System.Drawing.Point(8, 100)
        Me.OOrden_4.Name = "OOrden_4"
        Me.OOrden_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_4.Size = New System.Drawing.Size(122, 17)
        Me.OOrden_4.TabIndex = 6
        Me.OOrden_4.TabStop = True
        Me.OOrden_4.Text = "Vencimiento       F>="
        Me.OOrden_4.UseVisualStyleBackColor = False
        '
        'OOrden_3
        '
        Me.OOrden_3.AutoSize = True
        Me.OOrden_3.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_3.Location = New System.Drawing.Point(8, 80)
        Me.OOrden_3.Name = "OOrden_3"
        Me.OOrden_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_3.Size = New System.Drawing.Size(60, 17)
        Me.OOrden_3.TabIndex = 5
        Me.OOrden_3.TabStop = True
        Me.OOrden_3.Text = "Importe"
        Me.OOrden_3.UseVisualStyleBackColor = False
        '
        'OOrden_2
        '
        Me.OOrden_2.AutoSize = True
        Me.OOrden_2.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_2.Location = New System.Drawing.Point(8, 60)
        Me.OOrden_2.Name = "OOrden_2"
        Me.OOrden_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_2.Size = New System.Drawing.Size(56, 17)
        Me.OOrden_2.TabIndex = 4
        Me.OOrden_2.TabStop = True
        Me.OOrden_2.Text = "Banco"
        Me.OOrden_2.UseVisualStyleBackColor = False
        '
        'OOrden_1
        '
        Me.OOrden_1.AutoSize = True
        Me.OOrden_1.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_1.Location = New System.Drawing.Point(8, 40)
        Me.OOrden_1.Name = "OOrden_1"
        Me.OOrden_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_1.Size = New System.Drawing.Size(86, 17)
        Me.OOrden_1.TabIndex = 3
        Me.OOrden_1.TabStop = True
        Me.OOrden_1.Text = "Medios pago"
        Me.OOrden_1.UseVisualStyleBackColor = False
        '
        'OOrden_0
        '
        Me.OOrden_0.AutoSize = True
        Me.OOrden_0.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_0.Checked = True
        Me.OOrden_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_0.Location = New System.Drawing.Point(8, 20)
        Me.OOrden_0.Name = "OOrden_0"
        Me.OOrden_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_0.Size = New System.Drawing.Size(36, 17)
        Me.OOrden_0.TabIndex = 2
        Me.OOrden_0.TabStop = True
        Me.OOrden_0.Text = "ID"
        Me.OOrden_0.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(208, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 20
        Me.Label3.Text = "F=<"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(208, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "F=<"
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(503, 16)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(164, 33)
        Me.BCerrar.TabIndex = 40
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(7, 212)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(683, 273)
        Me.LV.TabIndex = 56
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(503, 52)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(164, 17)
        Me.LInfo.TabIndex = 57
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LSaldoMax
        '
        Me.LSaldoMax.BackColor = System.Drawing.SystemColors.Control
        Me.LSaldoMax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSaldoMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSaldoMax.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LSaldoMax.Location = New System.Drawing.Point(387, 164)
        Me.LSaldoMax.Name = "LSaldoMax"
        Me.LSaldoMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSaldoMax.Size = New System.Drawing.Size(89, 21)
        Me.LSaldoMax.TabIndex = 55
        Me.LSaldoMax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(327, 168)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Saldo max"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(315, 192)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Importe EUR"
        '
        'LImporteEur
        '
        Me.LImporteEur.BackColor = System.Drawing.SystemColors.Control
        Me.LImporteEur.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporteEur.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporteEur.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImporteEur.Location = New System.Drawing.Point(387, 188)
        Me.LImporteEur.Name = "LImporteEur"
        Me.LImporteEur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporteEur.Size = New System.Drawing.Size(89, 21)
        Me.LImporteEur.TabIndex = 43
        Me.LImporteEur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Location = New System.Drawing.Point(134, 180)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(117, 29)
        Me.BCopiar.TabIndex = 58
        Me.BCopiar.Text = "Copiar lista"
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'FLiquidacionPagos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 492)
        Me.Controls.Add(Me.BCopiar)
        Me.Controls.Add(Me.BImprimir_4)
        Me.Controls.Add(Me.BImprimir_3)
        Me.Controls.Add(Me.BBorrar)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.BExportar)
        Me.Controls.Add(Me.BImprimir_2)
        Me.Controls.Add(Me.BImprimir_1)
        Me.Controls.Add(Me.BConfImpr)
        Me.Controls.Add(Me.BImprimir_0)
        Me.Controls.Add(Me.BLista)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.LSaldoMax)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LImporteEur)
        Me.Name = "FLiquidacionPagos"
        Me.Text = "Relación de pagos"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BImprimir_4 As System.Windows.Forms.Button
    Public WithEvents BImprimir_3 As System.Windows.Forms.Button
    Public WithEvents BBorrar As System.Windows.Forms.Button
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents OExp_0 As System.Windows.Forms.RadioButton
    Public WithEvents OExp_1 As System.Windows.Forms.RadioButton
    Public WithEvents OExp_2 As System.Windows.Forms.RadioButton
    Public WithEvents BExportar As System.Windows.Forms.Button
    Public WithEvents BImprimir_2 As System.Windows.Forms.Button
    Public WithEvents BImprimir_1 As System.Windows.Forms.Button
    Public WithEvents BConfImpr As System.Windows.Forms.Button
    Public WithEvents BImprimir_0 As System.Windows.Forms.Button
    Public WithEvents BLista As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents OOrden_6 As System.Windows.Forms.RadioButton
    Public WithEvents TTercero As System.Windows.Forms.TextBox
    Public WithEvents TFecha_2 As System.Windows.Forms.TextBox
    Public WithEvents OOrden_5 As System.Windows.Forms.RadioButton
    Public WithEvents TFecha_3 As System.Windows.Forms.TextBox
    Public WithEvents BBanco As System.Windows.Forms.Button
    Public WithEvents bmp As System.Windows.Forms.Button
    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Public WithEvents TBanco As System.Windows.Forms.TextBox
    Public WithEvents TMedioPago As System.Windows.Forms.TextBox
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents OOrden_4 As System.Windows.Forms.RadioButton
    Public WithEvents OOrden_3 As System.Windows.Forms.RadioButton
    Public WithEvents OOrden_2 As System.Windows.Forms.RadioButton
    Public WithEvents OOrden_1 As System.Windows.Forms.RadioButton
    Public WithEvents OOrden_0 As System.Windows.Forms.RadioButton
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents LSaldoMax As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LImporteEur As System.Windows.Forms.Label
    Public WithEvents BCopiar As System.Windows.Forms.Button
End Class
End Namespace
