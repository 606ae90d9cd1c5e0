<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FObjetoPropiedades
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FObjetoPropiedades))
    Me.FrCondi = New System.Windows.Forms.GroupBox()
    Me.ChPrimeraLineaDeLaPagina = New System.Windows.Forms.CheckBox()
    Me.ChSoloUltimaLinea = New System.Windows.Forms.CheckBox()
    Me.ChSoloPrimeraLinea = New System.Windows.Forms.CheckBox()
    Me.ChOmitirCero = New System.Windows.Forms.CheckBox()
    Me.ChDespSubseccion = New System.Windows.Forms.CheckBox()
    Me.TCopia = New System.Windows.Forms.TextBox()
    Me.TCondImpr = New System.Windows.Forms.TextBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.FrAlin = New System.Windows.Forms.GroupBox()
    Me.RaAlineacionJustificada = New System.Windows.Forms.RadioButton()
    Me.RaAlineacionDerecha = New System.Windows.Forms.RadioButton()
    Me.RaAlineacionCentrada = New System.Windows.Forms.RadioButton()
    Me.RaAlineacionIzquierda = New System.Windows.Forms.RadioButton()
    Me.FrDatosLinea = New System.Windows.Forms.GroupBox()
    Me.BEstilo = New System.Windows.Forms.Button()
    Me.TEstilo = New System.Windows.Forms.TextBox()
    Me.TGrosor = New System.Windows.Forms.TextBox()
    Me.LEstilo = New System.Windows.Forms.Label()
    Me.LColor_1 = New System.Windows.Forms.Label()
    Me.LColor_0 = New System.Windows.Forms.Label()
    Me.LCol = New System.Windows.Forms.Label()
    Me.LGrosor = New System.Windows.Forms.Label()
    Me.FrDatos = New System.Windows.Forms.GroupBox()
    Me.CoVariable = New System.Windows.Forms.ComboBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.CoFormato = New System.Windows.Forms.ComboBox()
    Me.TValor = New System.Windows.Forms.TextBox()
    Me.LFormato = New System.Windows.Forms.Label()
    Me.LValor = New System.Windows.Forms.Label()
    Me.GrCoordenadas = New System.Windows.Forms.GroupBox()
    Me.TYMax = New System.Windows.Forms.TextBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.TIncrementoY = New System.Windows.Forms.TextBox()
    Me.ChNoIncrementaY = New System.Windows.Forms.CheckBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.TGiro = New System.Windows.Forms.TextBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.ChMultilinea = New System.Windows.Forms.CheckBox()
    Me.ChAjustar = New System.Windows.Forms.CheckBox()
    Me.TLong = New System.Windows.Forms.TextBox()
    Me.TY2 = New System.Windows.Forms.TextBox()
    Me.TX2 = New System.Windows.Forms.TextBox()
    Me.TY1 = New System.Windows.Forms.TextBox()
    Me.TX1 = New System.Windows.Forms.TextBox()
    Me.LLong = New System.Windows.Forms.Label()
    Me.LY2 = New System.Windows.Forms.Label()
    Me.LX2 = New System.Windows.Forms.Label()
    Me.LY1 = New System.Windows.Forms.Label()
    Me.LX1 = New System.Windows.Forms.Label()
    Me.LTipo = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TOrden = New System.Windows.Forms.TextBox()
    Me.LOrden = New System.Windows.Forms.Label()
    Me.BCancelar = New System.Windows.Forms.Button()
    Me.BInfo = New System.Windows.Forms.Button()
    Me.BAceptar = New System.Windows.Forms.Button()
    Me.FrCondi.SuspendLayout()
    Me.FrAlin.SuspendLayout()
    Me.FrDatosLinea.SuspendLayout()
    Me.FrDatos.SuspendLayout()
    Me.GrCoordenadas.SuspendLayout()
    Me.SuspendLayout()
    '
    'FrCondi
    '
    Me.FrCondi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.FrCondi.BackColor = System.Drawing.SystemColors.Control
    Me.FrCondi.Controls.Add(Me.ChPrimeraLineaDeLaPagina)
    Me.FrCondi.Controls.Add(Me.ChSoloUltimaLinea)
    Me.FrCondi.Controls.Add(Me.ChSoloPrimeraLinea)
    Me.FrCondi.Controls.Add(Me.ChOmitirCero)
    Me.FrCondi.Controls.Add(Me.ChDespSubseccion)
    Me.FrCondi.Controls.Add(Me.TCopia)
    Me.FrCondi.Controls.Add(Me.TCondImpr)
    Me.FrCondi.Controls.Add(Me.Label3)
    Me.FrCondi.Controls.Add(Me.Label2)
    Me.FrCondi.ForeColor = System.Drawing.SystemColors.Highlight
    Me.FrCondi.Location = New System.Drawing.Point(8, 165)
    Me.FrCondi.Name = "FrCondi"
    Me.FrCondi.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FrCondi.Size = New System.Drawing.Size(549, 119)
    Me.FrCondi.TabIndex = 7
    Me.FrCondi.TabStop = False
    Me.FrCondi.Text = "Condiciones de impresión"
    '
    'ChPrimeraLineaDeLaPagina
    '
    Me.ChPrimeraLineaDeLaPagina.AutoSize = True
    Me.ChPrimeraLineaDeLaPagina.BackColor = System.Drawing.SystemColors.Control
    Me.ChPrimeraLineaDeLaPagina.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChPrimeraLineaDeLaPagina.Location = New System.Drawing.Point(288, 80)
    Me.ChPrimeraLineaDeLaPagina.Name = "ChPrimeraLineaDeLaPagina"
    Me.ChPrimeraLineaDeLaPagina.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChPrimeraLineaDeLaPagina.Size = New System.Drawing.Size(236, 17)
    Me.ChPrimeraLineaDeLaPagina.TabIndex = 7
    Me.ChPrimeraLineaDeLaPagina.Text = "En la primera línea tras cada salto de página"
    Me.ChPrimeraLineaDeLaPagina.UseVisualStyleBackColor = False
    Me.ChPrimeraLineaDeLaPagina.Visible = False
    '
    'ChSoloUltimaLinea
    '
    Me.ChSoloUltimaLinea.AutoSize = True
    Me.ChSoloUltimaLinea.BackColor = System.Drawing.SystemColors.Control
    Me.ChSoloUltimaLinea.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChSoloUltimaLinea.Location = New System.Drawing.Point(40, 96)
    Me.ChSoloUltimaLinea.Name = "ChSoloUltimaLinea"
    Me.ChSoloUltimaLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChSoloUltimaLinea.Size = New System.Drawing.Size(232, 17)
    Me.ChSoloUltimaLinea.TabIndex = 6
    Me.ChSoloUltimaLinea.Text = "Imprimir sólo en la última línea de la sección"
    Me.ChSoloUltimaLinea.UseVisualStyleBackColor = False
    '
    'ChSoloPrimeraLinea
    '
    Me.ChSoloPrimeraLinea.AutoSize = True
    Me.ChSoloPrimeraLinea.BackColor = System.Drawing.SystemColors.Control
    Me.ChSoloPrimeraLinea.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChSoloPrimeraLinea.Location = New System.Drawing.Point(40, 80)
    Me.ChSoloPrimeraLinea.Name = "ChSoloPrimeraLinea"
    Me.ChSoloPrimeraLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChSoloPrimeraLinea.Size = New System.Drawing.Size(239, 17)
    Me.ChSoloPrimeraLinea.TabIndex = 5
    Me.ChSoloPrimeraLinea.Text = "Imprimir sólo en la primera línea de la sección"
    Me.ChSoloPrimeraLinea.UseVisualStyleBackColor = False
    '
    'ChOmitirCero
    '
    Me.ChOmitirCero.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.ChOmitirCero.AutoSize = True
    Me.ChOmitirCero.BackColor = System.Drawing.SystemColors.Control
    Me.ChOmitirCero.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChOmitirCero.Location = New System.Drawing.Point(288, 64)
    Me.ChOmitirCero.Name = "ChOmitirCero"
    Me.ChOmitirCero.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChOmitirCero.Size = New System.Drawing.Size(147, 17)
    Me.ChOmitirCero.TabIndex = 4
    Me.ChOmitirCero.Text = "Omitir valores igual a cero"
    Me.ChOmitirCero.UseVisualStyleBackColor = False
    '
    'ChDespSubseccion
    '
    Me.ChDespSubseccion.AutoSize = True
    Me.ChDespSubseccion.BackColor = System.Drawing.SystemColors.Control
    Me.ChDespSubseccion.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChDespSubseccion.Location = New System.Drawing.Point(40, 64)
    Me.ChDespSubseccion.Name = "ChDespSubseccion"
    Me.ChDespSubseccion.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChDespSubseccion.Size = New System.Drawing.Size(176, 17)
    Me.ChDespSubseccion.TabIndex = 4
    Me.ChDespSubseccion.Text = "Imprimir después de subsección"
    Me.ChDespSubseccion.UseVisualStyleBackColor = False
    Me.ChDespSubseccion.Visible = False
    '
    'TCopia
    '
    Me.TCopia.AcceptsReturn = True
    Me.TCopia.BackColor = System.Drawing.SystemColors.Window
    Me.TCopia.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TCopia.Location = New System.Drawing.Point(172, 40)
    Me.TCopia.MaxLength = 10
    Me.TCopia.Name = "TCopia"
    Me.TCopia.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TCopia.Size = New System.Drawing.Size(107, 20)
    Me.TCopia.TabIndex = 3
    '
    'TCondImpr
    '
    Me.TCondImpr.AcceptsReturn = True
    Me.TCondImpr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TCondImpr.BackColor = System.Drawing.SystemColors.Window
    Me.TCondImpr.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TCondImpr.Location = New System.Drawing.Point(172, 16)
    Me.TCondImpr.MaxLength = 0
    Me.TCondImpr.Name = "TCondImpr"
    Me.TCondImpr.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TCondImpr.Size = New System.Drawing.Size(369, 20)
    Me.TCondImpr.TabIndex = 1
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.SystemColors.Control
    Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label3.Location = New System.Drawing.Point(54, 43)
    Me.Label3.Name = "Label3"
    Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label3.Size = New System.Drawing.Size(112, 13)
    Me.Label3.TabIndex = 2
    Me.Label3.Text = "Imprimir en la copía nº"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Location = New System.Drawing.Point(8, 20)
    Me.Label2.Name = "Label2"
    Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label2.Size = New System.Drawing.Size(164, 13)
    Me.Label2.TabIndex = 0
    Me.Label2.Text = "Condición necesaria para imprimir"
    '
    'FrAlin
    '
    Me.FrAlin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.FrAlin.BackColor = System.Drawing.SystemColors.Control
    Me.FrAlin.Controls.Add(Me.RaAlineacionJustificada)
    Me.FrAlin.Controls.Add(Me.RaAlineacionDerecha)
    Me.FrAlin.Controls.Add(Me.RaAlineacionCentrada)
    Me.FrAlin.Controls.Add(Me.RaAlineacionIzquierda)
    Me.FrAlin.ForeColor = System.Drawing.SystemColors.Highlight
    Me.FrAlin.Location = New System.Drawing.Point(312, 33)
    Me.FrAlin.Name = "FrAlin"
    Me.FrAlin.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FrAlin.Size = New System.Drawing.Size(245, 49)
    Me.FrAlin.TabIndex = 5
    Me.FrAlin.TabStop = False
    Me.FrAlin.Text = "Alineación"
    '
    'RaAlineacionJustificada
    '
    Me.RaAlineacionJustificada.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaAlineacionJustificada.BackColor = System.Drawing.SystemColors.Control
    Me.RaAlineacionJustificada.ForeColor = System.Drawing.SystemColors.ControlText
    Me.RaAlineacionJustificada.Image = CType(resources.GetObject("RaAlineacionJustificada.Image"), System.Drawing.Image)
    Me.RaAlineacionJustificada.Location = New System.Drawing.Point(144, 16)
    Me.RaAlineacionJustificada.Name = "RaAlineacionJustificada"
    Me.RaAlineacionJustificada.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.RaAlineacionJustificada.Size = New System.Drawing.Size(37, 25)
    Me.RaAlineacionJustificada.TabIndex = 3
    Me.RaAlineacionJustificada.TabStop = True
    Me.RaAlineacionJustificada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.RaAlineacionJustificada.UseVisualStyleBackColor = False
    '
    'RaAlineacionDerecha
    '
    Me.RaAlineacionDerecha.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaAlineacionDerecha.BackColor = System.Drawing.SystemColors.Control
    Me.RaAlineacionDerecha.ForeColor = System.Drawing.SystemColors.ControlText
    Me.RaAlineacionDerecha.Image = CType(resources.GetObject("RaAlineacionDerecha.Image"), System.Drawing.Image)
    Me.RaAlineacionDerecha.Location = New System.Drawing.Point(104, 16)
    Me.RaAlineacionDerecha.Name = "RaAlineacionDerecha"
    Me.RaAlineacionDerecha.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.RaAlineacionDerecha.Size = New System.Drawing.Size(37, 25)
    Me.RaAlineacionDerecha.TabIndex = 2
    Me.RaAlineacionDerecha.TabStop = True
    Me.RaAlineacionDerecha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.RaAlineacionDerecha.UseVisualStyleBackColor = False
    '
    'RaAlineacionCentrada
    '
    Me.RaAlineacionCentrada.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaAlineacionCentrada.BackColor = System.Drawing.SystemColors.Control
    Me.RaAlineacionCentrada.ForeColor = System.Drawing.SystemColors.ControlText
    Me.RaAlineacionCentrada.Image = CType(resources.GetObject("RaAlineacionCentrada.Image"), System.Drawing.Image)
    Me.RaAlineacionCentrada.Location = New System.Drawing.Point(64, 16)
    Me.RaAlineacionCentrada.Name = "RaAlineacionCentrada"
    Me.RaAlineacionCentrada.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.RaAlineacionCentrada.Size = New System.Drawing.Size(37, 25)
    Me.RaAlineacionCentrada.TabIndex = 1
    Me.RaAlineacionCentrada.TabStop = True
    Me.RaAlineacionCentrada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.RaAlineacionCentrada.UseVisualStyleBackColor = False
    '
    'RaAlineacionIzquierda
    '
    Me.RaAlineacionIzquierda.Appearance = System.Windows.Forms.Appearance.Button
    Me.RaAlineacionIzquierda.BackColor = System.Drawing.SystemColors.Control
    Me.RaAlineacionIzquierda.Checked = True
    Me.RaAlineacionIzquierda.ForeColor = System.Drawing.SystemColors.ControlText
    Me.RaAlineacionIzquierda.Image = CType(resources.GetObject("RaAlineacionIzquierda.Image"), System.Drawing.Image)
    Me.RaAlineacionIzquierda.Location = New System.Drawing.Point(24, 16)
    Me.RaAlineacionIzquierda.Name = "RaAlineacionIzquierda"
    Me.RaAlineacionIzquierda.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.RaAlineacionIzquierda.Size = New System.Drawing.Size(37, 25)
    Me.RaAlineacionIzquierda.TabIndex = 0
    Me.RaAlineacionIzquierda.TabStop = True
    Me.RaAlineacionIzquierda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.RaAlineacionIzquierda.UseVisualStyleBackColor = False
    '
    'FrDatosLinea
    '
    Me.FrDatosLinea.BackColor = System.Drawing.SystemColors.Control
    Me.FrDatosLinea.Controls.Add(Me.BEstilo)
    Me.FrDatosLinea.Controls.Add(Me.TEstilo)
    Me.FrDatosLinea.Controls.Add(Me.TGrosor)
    Me.FrDatosLinea.Controls.Add(Me.LEstilo)
    Me.FrDatosLinea.Controls.Add(Me.LColor_1)
    Me.FrDatosLinea.Controls.Add(Me.LColor_0)
    Me.FrDatosLinea.Controls.Add(Me.LCol)
    Me.FrDatosLinea.Controls.Add(Me.LGrosor)
    Me.FrDatosLinea.ForeColor = System.Drawing.SystemColors.Highlight
    Me.FrDatosLinea.Location = New System.Drawing.Point(8, 33)
    Me.FrDatosLinea.Name = "FrDatosLinea"
    Me.FrDatosLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FrDatosLinea.Size = New System.Drawing.Size(301, 49)
    Me.FrDatosLinea.TabIndex = 4
    Me.FrDatosLinea.TabStop = False
    Me.FrDatosLinea.Text = "Formato"
    '
    'BEstilo
    '
    Me.BEstilo.BackColor = System.Drawing.SystemColors.Control
    Me.BEstilo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BEstilo.Location = New System.Drawing.Point(264, 20)
    Me.BEstilo.Name = "BEstilo"
    Me.BEstilo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.BEstilo.Size = New System.Drawing.Size(33, 21)
    Me.BEstilo.TabIndex = 7
    Me.BEstilo.Text = "..."
    Me.BEstilo.UseVisualStyleBackColor = False
    '
    'TEstilo
    '
    Me.TEstilo.AcceptsReturn = True
    Me.TEstilo.BackColor = System.Drawing.SystemColors.Window
    Me.TEstilo.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TEstilo.Location = New System.Drawing.Point(213, 20)
    Me.TEstilo.MaxLength = 0
    Me.TEstilo.Name = "TEstilo"
    Me.TEstilo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TEstilo.Size = New System.Drawing.Size(50, 20)
    Me.TEstilo.TabIndex = 6
    '
    'TGrosor
    '
    Me.TGrosor.AcceptsReturn = True
    Me.TGrosor.BackColor = System.Drawing.SystemColors.Window
    Me.TGrosor.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TGrosor.Location = New System.Drawing.Point(141, 20)
    Me.TGrosor.MaxLength = 0
    Me.TGrosor.Name = "TGrosor"
    Me.TGrosor.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TGrosor.Size = New System.Drawing.Size(33, 20)
    Me.TGrosor.TabIndex = 4
    Me.TGrosor.Text = "1"
    '
    'LEstilo
    '
    Me.LEstilo.AutoSize = True
    Me.LEstilo.BackColor = System.Drawing.SystemColors.Control
    Me.LEstilo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LEstilo.Location = New System.Drawing.Point(182, 24)
    Me.LEstilo.Name = "LEstilo"
    Me.LEstilo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LEstilo.Size = New System.Drawing.Size(32, 13)
    Me.LEstilo.TabIndex = 5
    Me.LEstilo.Text = "Estilo"
    '
    'LColor_1
    '
    Me.LColor_1.BackColor = System.Drawing.Color.Black
    Me.LColor_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LColor_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LColor_1.Location = New System.Drawing.Point(71, 19)
    Me.LColor_1.Name = "LColor_1"
    Me.LColor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LColor_1.Size = New System.Drawing.Size(29, 25)
    Me.LColor_1.TabIndex = 2
    '
    'LColor_0
    '
    Me.LColor_0.BackColor = System.Drawing.Color.Black
    Me.LColor_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LColor_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LColor_0.Location = New System.Drawing.Point(40, 19)
    Me.LColor_0.Name = "LColor_0"
    Me.LColor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LColor_0.Size = New System.Drawing.Size(29, 25)
    Me.LColor_0.TabIndex = 1
    '
    'LCol
    '
    Me.LCol.AutoSize = True
    Me.LCol.BackColor = System.Drawing.SystemColors.Control
    Me.LCol.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LCol.Location = New System.Drawing.Point(2, 24)
    Me.LCol.Name = "LCol"
    Me.LCol.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LCol.Size = New System.Drawing.Size(31, 13)
    Me.LCol.TabIndex = 0
    Me.LCol.Text = "Color"
    '
    'LGrosor
    '
    Me.LGrosor.AutoSize = True
    Me.LGrosor.BackColor = System.Drawing.SystemColors.Control
    Me.LGrosor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LGrosor.Location = New System.Drawing.Point(103, 24)
    Me.LGrosor.Name = "LGrosor"
    Me.LGrosor.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LGrosor.Size = New System.Drawing.Size(38, 13)
    Me.LGrosor.TabIndex = 3
    Me.LGrosor.Text = "Grosor"
    '
    'FrDatos
    '
    Me.FrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.FrDatos.BackColor = System.Drawing.SystemColors.Control
    Me.FrDatos.Controls.Add(Me.CoVariable)
    Me.FrDatos.Controls.Add(Me.Label5)
    Me.FrDatos.Controls.Add(Me.CoFormato)
    Me.FrDatos.Controls.Add(Me.TValor)
    Me.FrDatos.Controls.Add(Me.LFormato)
    Me.FrDatos.Controls.Add(Me.LValor)
    Me.FrDatos.ForeColor = System.Drawing.SystemColors.Highlight
    Me.FrDatos.Location = New System.Drawing.Point(8, 290)
    Me.FrDatos.Name = "FrDatos"
    Me.FrDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.FrDatos.Size = New System.Drawing.Size(549, 146)
    Me.FrDatos.TabIndex = 6
    Me.FrDatos.TabStop = False
    Me.FrDatos.Text = "Datos"
    '
    'CoVariable
    '
    Me.CoVariable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CoVariable.FormattingEnabled = True
    Me.CoVariable.Location = New System.Drawing.Point(57, 118)
    Me.CoVariable.Name = "CoVariable"
    Me.CoVariable.Size = New System.Drawing.Size(309, 21)
    Me.CoVariable.TabIndex = 6
    '
    'Label5
    '
    Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(9, 122)
    Me.Label5.Name = "Label5"
    Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label5.Size = New System.Drawing.Size(45, 13)
    Me.Label5.TabIndex = 5
    Me.Label5.Text = "Variable"
    '
    'CoFormato
    '
    Me.CoFormato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CoFormato.FormattingEnabled = True
    Me.CoFormato.Location = New System.Drawing.Point(57, 91)
    Me.CoFormato.Name = "CoFormato"
    Me.CoFormato.Size = New System.Drawing.Size(309, 21)
    Me.CoFormato.TabIndex = 3
    '
    'TValor
    '
    Me.TValor.AcceptsReturn = True
    Me.TValor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TValor.BackColor = System.Drawing.SystemColors.Window
    Me.TValor.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TValor.Location = New System.Drawing.Point(57, 16)
    Me.TValor.MaxLength = 0
    Me.TValor.Name = "TValor"
    Me.TValor.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TValor.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.TValor.Size = New System.Drawing.Size(484, 20)
    Me.TValor.TabIndex = 1
    '
    'LFormato
    '
    Me.LFormato.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.LFormato.AutoSize = True
    Me.LFormato.BackColor = System.Drawing.SystemColors.Control
    Me.LFormato.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LFormato.Location = New System.Drawing.Point(8, 95)
    Me.LFormato.Name = "LFormato"
    Me.LFormato.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LFormato.Size = New System.Drawing.Size(45, 13)
    Me.LFormato.TabIndex = 2
    Me.LFormato.Text = "Formato"
    '
    'LValor
    '
    Me.LValor.AutoSize = True
    Me.LValor.BackColor = System.Drawing.SystemColors.Control
    Me.LValor.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LValor.Location = New System.Drawing.Point(8, 20)
    Me.LValor.Name = "LValor"
    Me.LValor.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LValor.Size = New System.Drawing.Size(31, 13)
    Me.LValor.TabIndex = 0
    Me.LValor.Text = "Valor"
    '
    'GrCoordenadas
    '
    Me.GrCoordenadas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GrCoordenadas.BackColor = System.Drawing.SystemColors.Control
    Me.GrCoordenadas.Controls.Add(Me.TYMax)
    Me.GrCoordenadas.Controls.Add(Me.Label6)
    Me.GrCoordenadas.Controls.Add(Me.TIncrementoY)
    Me.GrCoordenadas.Controls.Add(Me.ChNoIncrementaY)
    Me.GrCoordenadas.Controls.Add(Me.Label7)
    Me.GrCoordenadas.Controls.Add(Me.TGiro)
    Me.GrCoordenadas.Controls.Add(Me.Label4)
    Me.GrCoordenadas.Controls.Add(Me.ChMultilinea)
    Me.GrCoordenadas.Controls.Add(Me.ChAjustar)
    Me.GrCoordenadas.Controls.Add(Me.TLong)
    Me.GrCoordenadas.Controls.Add(Me.TY2)
    Me.GrCoordenadas.Controls.Add(Me.TX2)
    Me.GrCoordenadas.Controls.Add(Me.TY1)
    Me.GrCoordenadas.Controls.Add(Me.TX1)
    Me.GrCoordenadas.Controls.Add(Me.LLong)
    Me.GrCoordenadas.Controls.Add(Me.LY2)
    Me.GrCoordenadas.Controls.Add(Me.LX2)
    Me.GrCoordenadas.Controls.Add(Me.LY1)
    Me.GrCoordenadas.Controls.Add(Me.LX1)
    Me.GrCoordenadas.ForeColor = System.Drawing.SystemColors.Highlight
    Me.GrCoordenadas.Location = New System.Drawing.Point(8, 85)
    Me.GrCoordenadas.Name = "GrCoordenadas"
    Me.GrCoordenadas.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.GrCoordenadas.Size = New System.Drawing.Size(548, 74)
    Me.GrCoordenadas.TabIndex = 6
    Me.GrCoordenadas.TabStop = False
    Me.GrCoordenadas.Text = "Coordenadas (cm)"
    '
    'TYMax
    '
    Me.TYMax.AcceptsReturn = True
    Me.TYMax.BackColor = System.Drawing.SystemColors.Window
    Me.TYMax.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TYMax.Location = New System.Drawing.Point(224, 43)
    Me.TYMax.MaxLength = 0
    Me.TYMax.Name = "TYMax"
    Me.TYMax.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TYMax.Size = New System.Drawing.Size(50, 20)
    Me.TYMax.TabIndex = 18
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(161, 46)
    Me.Label6.Name = "Label6"
    Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label6.Size = New System.Drawing.Size(52, 13)
    Me.Label6.TabIndex = 17
    Me.Label6.Text = "Y máxima"
    '
    'TIncrementoY
    '
    Me.TIncrementoY.AcceptsReturn = True
    Me.TIncrementoY.BackColor = System.Drawing.SystemColors.Window
    Me.TIncrementoY.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TIncrementoY.Location = New System.Drawing.Point(224, 19)
    Me.TIncrementoY.MaxLength = 0
    Me.TIncrementoY.Name = "TIncrementoY"
    Me.TIncrementoY.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TIncrementoY.Size = New System.Drawing.Size(50, 20)
    Me.TIncrementoY.TabIndex = 15
    '
    'ChNoIncrementaY
    '
    Me.ChNoIncrementaY.AutoSize = True
    Me.ChNoIncrementaY.BackColor = System.Drawing.SystemColors.Control
    Me.ChNoIncrementaY.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChNoIncrementaY.Location = New System.Drawing.Point(403, 50)
    Me.ChNoIncrementaY.Name = "ChNoIncrementaY"
    Me.ChNoIncrementaY.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChNoIncrementaY.Size = New System.Drawing.Size(105, 17)
    Me.ChNoIncrementaY.TabIndex = 16
    Me.ChNoIncrementaY.Text = "No incrementa Y"
    Me.ChNoIncrementaY.UseVisualStyleBackColor = False
    Me.ChNoIncrementaY.Visible = False
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.BackColor = System.Drawing.SystemColors.Control
    Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label7.Location = New System.Drawing.Point(161, 23)
    Me.Label7.Name = "Label7"
    Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label7.Size = New System.Drawing.Size(61, 13)
    Me.Label7.TabIndex = 14
    Me.Label7.Text = "∆Y pantalla"
    '
    'TGiro
    '
    Me.TGiro.AcceptsReturn = True
    Me.TGiro.BackColor = System.Drawing.SystemColors.Window
    Me.TGiro.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TGiro.Location = New System.Drawing.Point(336, 43)
    Me.TGiro.MaxLength = 0
    Me.TGiro.Name = "TGiro"
    Me.TGiro.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TGiro.Size = New System.Drawing.Size(50, 20)
    Me.TGiro.TabIndex = 11
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Location = New System.Drawing.Point(282, 46)
    Me.Label4.Name = "Label4"
    Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label4.Size = New System.Drawing.Size(33, 13)
    Me.Label4.TabIndex = 10
    Me.Label4.Text = "Giro º"
    '
    'ChMultilinea
    '
    Me.ChMultilinea.AutoSize = True
    Me.ChMultilinea.BackColor = System.Drawing.SystemColors.Control
    Me.ChMultilinea.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChMultilinea.Location = New System.Drawing.Point(403, 34)
    Me.ChMultilinea.Name = "ChMultilinea"
    Me.ChMultilinea.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChMultilinea.Size = New System.Drawing.Size(72, 17)
    Me.ChMultilinea.TabIndex = 13
    Me.ChMultilinea.Text = "Multilínea"
    Me.ChMultilinea.UseVisualStyleBackColor = False
    Me.ChMultilinea.Visible = False
    '
    'ChAjustar
    '
    Me.ChAjustar.AutoSize = True
    Me.ChAjustar.BackColor = System.Drawing.SystemColors.Control
    Me.ChAjustar.ForeColor = System.Drawing.SystemColors.ControlText
    Me.ChAjustar.Location = New System.Drawing.Point(403, 18)
    Me.ChAjustar.Name = "ChAjustar"
    Me.ChAjustar.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ChAjustar.Size = New System.Drawing.Size(58, 17)
    Me.ChAjustar.TabIndex = 12
    Me.ChAjustar.Text = "Ajustar"
    Me.ChAjustar.UseVisualStyleBackColor = False
    '
    'TLong
    '
    Me.TLong.AcceptsReturn = True
    Me.TLong.BackColor = System.Drawing.SystemColors.Window
    Me.TLong.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TLong.Location = New System.Drawing.Point(336, 20)
    Me.TLong.MaxLength = 0
    Me.TLong.Name = "TLong"
    Me.TLong.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TLong.Size = New System.Drawing.Size(50, 20)
    Me.TLong.TabIndex = 9
    '
    'TY2
    '
    Me.TY2.AcceptsReturn = True
    Me.TY2.BackColor = System.Drawing.SystemColors.Window
    Me.TY2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TY2.Location = New System.Drawing.Point(104, 43)
    Me.TY2.MaxLength = 0
    Me.TY2.Name = "TY2"
    Me.TY2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TY2.Size = New System.Drawing.Size(50, 20)
    Me.TY2.TabIndex = 7
    '
    'TX2
    '
    Me.TX2.AcceptsReturn = True
    Me.TX2.BackColor = System.Drawing.SystemColors.Window
    Me.TX2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TX2.Location = New System.Drawing.Point(104, 20)
    Me.TX2.MaxLength = 0
    Me.TX2.Name = "TX2"
    Me.TX2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TX2.Size = New System.Drawing.Size(50, 20)
    Me.TX2.TabIndex = 5
    '
    'TY1
    '
    Me.TY1.AcceptsReturn = True
    Me.TY1.BackColor = System.Drawing.SystemColors.Window
    Me.TY1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TY1.Location = New System.Drawing.Point(28, 43)
    Me.TY1.MaxLength = 0
    Me.TY1.Name = "TY1"
    Me.TY1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TY1.Size = New System.Drawing.Size(50, 20)
    Me.TY1.TabIndex = 3
    '
    'TX1
    '
    Me.TX1.AcceptsReturn = True
    Me.TX1.BackColor = System.Drawing.SystemColors.Window
    Me.TX1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TX1.Location = New System.Drawing.Point(28, 20)
    Me.TX1.MaxLength = 0
    Me.TX1.Name = "TX1"
    Me.TX1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TX1.Size = New System.Drawing.Size(50, 20)
    Me.TX1.TabIndex = 1
    '
    'LLong
    '
    Me.LLong.AutoSize = True
    Me.LLong.BackColor = System.Drawing.SystemColors.Control
    Me.LLong.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LLong.Location = New System.Drawing.Point(282, 23)
    Me.LLong.Name = "LLong"
    Me.LLong.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LLong.Size = New System.Drawing.Size(48, 13)
    Me.LLong.TabIndex = 8
    Me.LLong.Text = "Longitud"
    '
    'LY2
    '
    Me.LY2.AutoSize = True
    Me.LY2.BackColor = System.Drawing.SystemColors.Control
    Me.LY2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LY2.Location = New System.Drawing.Point(83, 46)
    Me.LY2.Name = "LY2"
    Me.LY2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LY2.Size = New System.Drawing.Size(20, 13)
    Me.LY2.TabIndex = 6
    Me.LY2.Text = "Y2"
    '
    'LX2
    '
    Me.LX2.AutoSize = True
    Me.LX2.BackColor = System.Drawing.SystemColors.Control
    Me.LX2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LX2.Location = New System.Drawing.Point(83, 23)
    Me.LX2.Name = "LX2"
    Me.LX2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LX2.Size = New System.Drawing.Size(20, 13)
    Me.LX2.TabIndex = 4
    Me.LX2.Text = "X2"
    '
    'LY1
    '
    Me.LY1.AutoSize = True
    Me.LY1.BackColor = System.Drawing.SystemColors.Control
    Me.LY1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LY1.Location = New System.Drawing.Point(6, 46)
    Me.LY1.Name = "LY1"
    Me.LY1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LY1.Size = New System.Drawing.Size(20, 13)
    Me.LY1.TabIndex = 2
    Me.LY1.Text = "Y1"
    '
    'LX1
    '
    Me.LX1.AutoSize = True
    Me.LX1.BackColor = System.Drawing.SystemColors.Control
    Me.LX1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LX1.Location = New System.Drawing.Point(6, 23)
    Me.LX1.Name = "LX1"
    Me.LX1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LX1.Size = New System.Drawing.Size(20, 13)
    Me.LX1.TabIndex = 0
    Me.LX1.Text = "X1"
    '
    'LTipo
    '
    Me.LTipo.BackColor = System.Drawing.SystemColors.Control
    Me.LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.LTipo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LTipo.Location = New System.Drawing.Point(96, 5)
    Me.LTipo.Name = "LTipo"
    Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LTipo.Size = New System.Drawing.Size(109, 25)
    Me.LTipo.TabIndex = 1
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(12, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(75, 13)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Tipo de objeto"
    '
    'TOrden
    '
    Me.TOrden.AcceptsReturn = True
    Me.TOrden.BackColor = System.Drawing.SystemColors.Window
    Me.TOrden.ForeColor = System.Drawing.SystemColors.WindowText
    Me.TOrden.Location = New System.Drawing.Point(259, 6)
    Me.TOrden.MaxLength = 0
    Me.TOrden.Name = "TOrden"
    Me.TOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.TOrden.Size = New System.Drawing.Size(50, 20)
    Me.TOrden.TabIndex = 3
    '
    'LOrden
    '
    Me.LOrden.AutoSize = True
    Me.LOrden.BackColor = System.Drawing.SystemColors.Control
    Me.LOrden.ForeColor = System.Drawing.SystemColors.ControlText
    Me.LOrden.Location = New System.Drawing.Point(219, 9)
    Me.LOrden.Name = "LOrden"
    Me.LOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.LOrden.Size = New System.Drawing.Size(36, 13)
    Me.LOrden.TabIndex = 2
    Me.LOrden.Text = "Orden"
    '
    'BCancelar
    '
    Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
    Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BCancelar.Image = My.Resources.Resources.Cancelar
    Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BCancelar.Location = New System.Drawing.Point(317, 442)
    Me.BCancelar.Name = "BCancelar"
    Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.BCancelar.Size = New System.Drawing.Size(81, 29)
    Me.BCancelar.TabIndex = 8
    Me.BCancelar.Text = "&Cancelar"
    Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BCancelar.UseVisualStyleBackColor = False
    '
    'BInfo
    '
    Me.BInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BInfo.BackColor = System.Drawing.SystemColors.Control
    Me.BInfo.DialogResult = System.Windows.Forms.DialogResult.None
    Me.BInfo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BInfo.Image = My.Resources.Resources.INFO
    Me.BInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BInfo.Location = New System.Drawing.Point(475, 3)
    Me.BInfo.Name = "BInfo"
    Me.BInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.BInfo.Size = New System.Drawing.Size(82, 29)
    Me.BInfo.TabIndex = 9
    Me.BInfo.Text = "Variables"
    Me.BInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BInfo.UseVisualStyleBackColor = False
    '
    'BAceptar
    '
    Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
    Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
    Me.BAceptar.Image = My.Resources.Resources.Aceptar_16
    Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.BAceptar.Location = New System.Drawing.Point(197, 442)
    Me.BAceptar.Name = "BAceptar"
    Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.BAceptar.Size = New System.Drawing.Size(101, 29)
    Me.BAceptar.TabIndex = 7
    Me.BAceptar.Text = "(F3) &Aceptar"
    Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.BAceptar.UseVisualStyleBackColor = False
    '
    'FObjetoPropiedades
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.BCancelar
    Me.ClientSize = New System.Drawing.Size(568, 483)
    Me.ControlBox = False
    Me.Controls.Add(Me.BInfo)
    Me.Controls.Add(Me.TOrden)
    Me.Controls.Add(Me.LOrden)
    Me.Controls.Add(Me.FrCondi)
    Me.Controls.Add(Me.FrAlin)
    Me.Controls.Add(Me.FrDatosLinea)
    Me.Controls.Add(Me.FrDatos)
    Me.Controls.Add(Me.GrCoordenadas)
    Me.Controls.Add(Me.BCancelar)
    Me.Controls.Add(Me.BAceptar)
    Me.Controls.Add(Me.LTipo)
    Me.Controls.Add(Me.Label1)
    Me.KeyPreview = True
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(535, 461)
    Me.Name = "FObjetoPropiedades"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Propiedades de objeto"
    Me.FrCondi.ResumeLayout(False)
    Me.FrCondi.PerformLayout()
    Me.FrAlin.ResumeLayout(False)
    Me.FrDatosLinea.ResumeLayout(False)
    Me.FrDatosLinea.PerformLayout()
    Me.FrDatos.ResumeLayout(False)
    Me.FrDatos.PerformLayout()
    Me.GrCoordenadas.ResumeLayout(False)
    Me.GrCoordenadas.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Public WithEvents FrCondi As System.Windows.Forms.GroupBox
  Public WithEvents ChSoloPrimeraLinea As System.Windows.Forms.CheckBox
  Public WithEvents ChDespSubseccion As System.Windows.Forms.CheckBox
  Public WithEvents TCopia As System.Windows.Forms.TextBox
  Public WithEvents TCondImpr As System.Windows.Forms.TextBox
  Public WithEvents Label3 As System.Windows.Forms.Label
  Public WithEvents Label2 As System.Windows.Forms.Label
  Public WithEvents FrAlin As System.Windows.Forms.GroupBox
  Public WithEvents RaAlineacionDerecha As System.Windows.Forms.RadioButton
  Public WithEvents RaAlineacionCentrada As System.Windows.Forms.RadioButton
  Public WithEvents RaAlineacionIzquierda As System.Windows.Forms.RadioButton
  Public WithEvents FrDatosLinea As System.Windows.Forms.GroupBox
  Public WithEvents BEstilo As System.Windows.Forms.Button
  Public WithEvents TEstilo As System.Windows.Forms.TextBox
  Public WithEvents TGrosor As System.Windows.Forms.TextBox
  Public WithEvents LEstilo As System.Windows.Forms.Label
  Public WithEvents LColor_1 As System.Windows.Forms.Label
  Public WithEvents LColor_0 As System.Windows.Forms.Label
  Public WithEvents LCol As System.Windows.Forms.Label
  Public WithEvents LGrosor As System.Windows.Forms.Label
  Public WithEvents FrDatos As System.Windows.Forms.GroupBox
  Public WithEvents ChOmitirCero As System.Windows.Forms.CheckBox
  Public WithEvents TValor As System.Windows.Forms.TextBox
  Public WithEvents LFormato As System.Windows.Forms.Label
  Public WithEvents LValor As System.Windows.Forms.Label
  Public WithEvents GrCoordenadas As System.Windows.Forms.GroupBox
  Public WithEvents ChMultilinea As System.Windows.Forms.CheckBox
  Public WithEvents ChAjustar As System.Windows.Forms.CheckBox
  Public WithEvents TLong As System.Windows.Forms.TextBox
  Public WithEvents TY2 As System.Windows.Forms.TextBox
  Public WithEvents TX2 As System.Windows.Forms.TextBox
  Public WithEvents TY1 As System.Windows.Forms.TextBox
  Public WithEvents TX1 As System.Windows.Forms.TextBox
  Public WithEvents LLong As System.Windows.Forms.Label
  Public WithEvents LY2 As System.Windows.Forms.Label
  Public WithEvents LX2 As System.Windows.Forms.Label
  Public WithEvents LY1 As System.Windows.Forms.Label
  Public WithEvents LX1 As System.Windows.Forms.Label
  Public WithEvents BCancelar As System.Windows.Forms.Button
  Public WithEvents BAceptar As System.Windows.Forms.Button
  Public WithEvents LTipo As System.Windows.Forms.Label
  Public WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents CoFormato As System.Windows.Forms.ComboBox
  Public WithEvents TGiro As System.Windows.Forms.TextBox
  Public WithEvents Label4 As System.Windows.Forms.Label
  Public WithEvents ChSoloUltimaLinea As System.Windows.Forms.CheckBox
  Friend WithEvents CoVariable As System.Windows.Forms.ComboBox
  Public WithEvents Label5 As System.Windows.Forms.Label
  Public WithEvents RaAlineacionJustificada As System.Windows.Forms.RadioButton
  Public WithEvents TOrden As System.Windows.Forms.TextBox
  Public WithEvents LOrden As System.Windows.Forms.Label
  Public WithEvents TIncrementoY As System.Windows.Forms.TextBox
  Public WithEvents Label7 As System.Windows.Forms.Label
  Public WithEvents ChNoIncrementaY As System.Windows.Forms.CheckBox
  Public WithEvents BInfo As System.Windows.Forms.Button
  Public WithEvents ChPrimeraLineaDeLaPagina As System.Windows.Forms.CheckBox
    Public WithEvents TYMax As TextBox
    Public WithEvents Label6 As Label
End Class
