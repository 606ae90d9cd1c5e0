Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FLiquidaciones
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
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimirListado = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeImprimirLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeListaRetenciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActual = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActualEditar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActualImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActualBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeActualBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActualBarra2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeActualPrecioPrimera = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActualPagar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSelExportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSelImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ImprimirLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_ImprimirLiq = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabFiltros = New System.Windows.Forms.TabPage()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.OExp_2 = New System.Windows.Forms.RadioButton()
        Me.OExp_1 = New System.Windows.Forms.RadioButton()
        Me.OExp_0 = New System.Windows.Forms.RadioButton()
        Me.FrVivo = New System.Windows.Forms.GroupBox()
        Me.OVivo_2 = New System.Windows.Forms.RadioButton()
        Me.OVivo_1 = New System.Windows.Forms.RadioButton()
        Me.OVivo_0 = New System.Windows.Forms.RadioButton()
        Me.GrTotales = New System.Windows.Forms.GroupBox()
        Me.LKgCanal = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LKgVivo = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LImporte = New System.Windows.Forms.Label()
        Me.l_l_4 = New System.Windows.Forms.Label()
        Me.LIrpf = New System.Windows.Forms.Label()
        Me.LIva = New System.Windows.Forms.Label()
        Me.LBase = New System.Windows.Forms.Label()
        Me.l_l_1 = New System.Windows.Forms.Label()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.l_l_6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ODivisa_0 = New System.Windows.Forms.RadioButton()
        Me.ODivisa_1 = New System.Windows.Forms.RadioButton()
        Me.GrProveedor = New System.Windows.Forms.GroupBox()
        Me.TTipoIva = New System.Windows.Forms.TextBox()
        Me.LCentroCoste = New System.Windows.Forms.Label()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.l_l_7 = New System.Windows.Forms.Label()
        Me.l_l_5 = New System.Windows.Forms.Label()
        Me.GrFechaCierre = New System.Windows.Forms.GroupBox()
        Me.BFecha_3 = New System.Windows.Forms.Button()
        Me.BFecha_2 = New System.Windows.Forms.Button()
        Me.TFecha_3 = New System.Windows.Forms.TextBox()
        Me.TFecha_2 = New System.Windows.Forms.TextBox()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.GrFechaEntrega = New System.Windows.Forms.GroupBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LV = New System.Windows.Forms.ListView()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MainMenu1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabFiltros.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrVivo.SuspendLayout()
        Me.GrTotales.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrProveedor.SuspendLayout()
        Me.GrFechaCierre.SuspendLayout()
        Me.GrFechaEntrega.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.MeActual, Me.MeSeleccion})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(824, 24)
        Me.MainMenu1.TabIndex = 48
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.CopiarListaToolStripMenuItem, Me.MeImprimirListado, Me.ToolStripSeparator4, Me.CerrarToolStripMenuItem})
        Me.ToolStripMenuItem1.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(53, 20)
        Me.ToolStripMenuItem1.Text = "Listado"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = Global.My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaToolStripMenuItem
        '
        Me.CopiarListaToolStripMenuItem.Image = Global.My.Resources.Imagenes.CopyHS
        Me.CopiarListaToolStripMenuItem.Name = "CopiarListaToolStripMenuItem"
        Me.CopiarListaToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CopiarListaToolStripMenuItem.Text = "Copiar lista"
        '
        'MeImprimirListado
        '
        Me.MeImprimirListado.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StrInformesMenuItem, Me.ToolStripSeparator6, Me.MeImprimirLista, Me.MeListaRetenciones})
        Me.MeImprimirListado.Image = Global.My.Resources.Imagenes.PrintHS
        Me.MeImprimirListado.Name = "MeImprimirListado"
        Me.MeImprimirListado.Size = New System.Drawing.Size(166, 22)
        Me.MeImprimirListado.Text = "Imprimir listado"
        '
        'StrInformesMenuItem
        '
        Me.StrInformesMenuItem.Name = "StrInformesMenuItem"
        Me.StrInformesMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.StrInformesMenuItem.Text = "Imprimir listado (StrInformes)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(222, 6)
        '
        'MeImprimirLista
        '
        Me.MeImprimirLista.Name = "MeImprimirLista"
        Me.MeImprimirLista.Size = New System.Drawing.Size(225, 22)
        Me.MeImprimirLista.Text = "Imprimir listado"
        '
        'MeListaRetenciones
        '
        Me.MeListaRetenciones.Name = "MeListaRetenciones"
        Me.MeListaRetenciones.Size = New System.Drawing.Size(225, 22)
        Me.MeListaRetenciones.Text = "Listado de retenciones"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(163, 6)
        '
        'CerrarToolStripMenuItem
        '
        Me.CerrarToolStripMenuItem.Image = Global.My.Resources.Imagenes.Cerrar16
        Me.CerrarToolStripMenuItem.Name = "CerrarToolStripMenuItem"
        Me.CerrarToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CerrarToolStripMenuItem.Text = "Cerrar"
        '
        'MeActual
        '
        Me.MeActual.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeActualEditar, Me.MeActualImprimir, Me.MeActualBarra1, Me.MeActualBorrar, Me.MeActualBarra2, Me.MeActualPrecioPrimera, Me.MeActualPagar})
        Me.MeActual.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeActual.Name = "MeActual"
        Me.MeActual.Size = New System.Drawing.Size(103, 20)
        Me.MeActual.Text = "Liquidación &actual"
        '
        'MeActualEditar
        '
        Me.MeActualEditar.Image = Global.My.Resources.Imagenes.openHS
        Me.MeActualEditar.Name = "MeActualEditar"
        Me.MeActualEditar.Size = New System.Drawing.Size(220, 22)
        Me.MeActualEditar.Text = "Editar"
        '
        'MeActualImprimir
        '
        Me.MeActualImprimir.Image = Global.My.Resources.Imagenes.PrintHS
        Me.MeActualImprimir.Name = "MeActualImprimir"
        Me.MeActualImprimir.Size = New System.Drawing.Size(220, 22)
        Me.MeActualImprimir.Text = "Imprimir"
        '
        'MeActualBarra1
        '
        Me.MeActualBarra1.Name = "MeActualBarra1"
        Me.MeActualBarra1.Size = New System.Drawing.Size(217, 6)
        '
        'MeActualBorrar
        '
        Me.MeActualBorrar.Image = Global.My.Resources.Imagenes.DeleteHS
        Me.MeActualBorrar.Name = "MeActualBorrar"
        Me.MeActualBorrar.Size = New System.Drawing.Size(220, 22)
        Me.MeActualBorrar.Text = "Borrar"
        '
        'MeActualBarra2
        '
        Me.MeActualBarra2.Name = "MeActualBarra2"
        Me.MeActualBarra2.Size = New System.Drawing.Size(217, 6)
        '
        'MeActualPrecioPrimera
        '
        Me.MeActualPrecioPrimera.Image = Global.My.Resources.Imagenes.services
        Me.MeActualPrecioPrimera.Name = "MeActualPrecioPrimera"
        Me.MeActualPrecioPrimera.Size = New System.Drawing.Size(220, 22)
        Me.MeActualPrecioPrimera.Text = "Calcular precio de la primera"
        '
        'MeActualPagar
        '
        Me.MeActualPagar.Enabled = False
        Me.MeActualPagar.Name = "MeActualPagar"
        Me.MeActualPagar.Size = New System.Drawing.Size(220, 22)
        Me.MeActualPagar.Text = "Pagar"
        Me.MeActualPagar.Visible = False
        '
        'MeSeleccion
        '
        Me.MeSeleccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeSelExportar, Me.MeSelImprimir})
        Me.MeSeleccion.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeSeleccion.Name = "MeSeleccion"
        Me.MeSeleccion.Size = New System.Drawing.Size(63, 20)
        Me.MeSeleccion.Text = "&Selección"
        '
        'MeSelExportar
        '
        Me.MeSelExportar.Image = Global.My.Resources.Imagenes.Salir_16
        Me.MeSelExportar.Name = "MeSelExportar"
        Me.MeSelExportar.Size = New System.Drawing.Size(152, 22)
        Me.MeSelExportar.Text = "Exportar"
        '
        'MeSelImprimir
        '
        Me.MeSelImprimir.Image = Global.My.Resources.Imagenes.PrintHS
        Me.MeSelImprimir.Name = "MeSelImprimir"
        Me.MeSelImprimir.Size = New System.Drawing.Size(152, 22)
        Me.MeSelImprimir.Text = "Imprimir"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_ImprimirLista, Me.ToolStripSeparator5, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator1, Me.TSB_ImprimirLiq, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(824, 25)
        Me.TS1.TabIndex = 49
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(94, 22)
        Me.ToolStripLabel1.Text = "Liquidaciones"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = Global.My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(112, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = Global.My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar listado"
        '
        'TSB_ImprimirLista
        '
        Me.TSB_ImprimirLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_ImprimirLista.Image = Global.My.Resources.Imagenes.PrintHS
        Me.TSB_ImprimirLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirLista.Name = "TSB_ImprimirLista"
        Me.TSB_ImprimirLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_ImprimirLista.Text = "Imprimir listado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = Global.My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = Global.My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Borrar.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_ImprimirLiq
        '
        Me.TSB_ImprimirLiq.Image = Global.My.Resources.Imagenes.PrintHS
        Me.TSB_ImprimirLiq.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirLiq.Name = "TSB_ImprimirLiq"
        Me.TSB_ImprimirLiq.Size = New System.Drawing.Size(117, 22)
        Me.TSB_ImprimirLiq.Text = "Imprimir liquidación"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = Global.My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(99, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabFiltros)
        Me.TabC.Location = New System.Drawing.Point(4, 52)
        Me.TabC.Multiline = True
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(816, 188)
        Me.TabC.TabIndex = 50
        '
        'TabFiltros
        '
        Me.TabFiltros.Controls.Add(Me.Frame1)
        Me.TabFiltros.Controls.Add(Me.FrVivo)
        Me.TabFiltros.Controls.Add(Me.GrTotales)
        Me.TabFiltros.Controls.Add(Me.GroupBox1)
        Me.TabFiltros.Controls.Add(Me.GrProveedor)
        Me.TabFiltros.Controls.Add(Me.GrFechaCierre)
        Me.TabFiltros.Controls.Add(Me.GrFechaEntrega)
        Me.TabFiltros.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltros.Name = "TabFiltros"
        Me.TabFiltros.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiltros.Size = New System.Drawing.Size(808, 162)
        Me.TabFiltros.TabIndex = 0
        Me.TabFiltros.Text = "Filtros"
        Me.TabFiltros.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.OExp_2)
        Me.Frame1.Controls.Add(Me.OExp_1)
        Me.Frame1.Controls.Add(Me.OExp_0)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(167, 82)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(107, 70)
        Me.Frame1.TabIndex = 48
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Exportación"
        '
        'OExp_2
        '
        Me.OExp_2.AutoSize = True
        Me.OExp_2.BackColor = System.Drawing.Color.Transparent
        Me.OExp_2.Checked = True
        Me.OExp_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OExp_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OExp_2.Location = New System.Drawing.Point(8, 48)
        Me.OExp_2.Name = "OExp_2"
        Me.OExp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OExp_2.Size = New System.Drawing.Size(55, 17)
        Me.OExp_2.TabIndex = 23
        Me.OExp_2.TabStop = True
        Me.OExp_2.Text = "Todos"
        Me.OExp_2.UseVisualStyleBackColor = False
        '
        'OExp_1
        '
        Me.OExp_1.AutoSize = True
        Me.OExp_1.BackColor = System.Drawing.Color.Transparent
        Me.OExp_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OExp_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OExp_1.Location = New System.Drawing.Point(8, 32)
        Me.OExp_1.Name = "OExp_1"
        Me.OExp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OExp_1.Size = New System.Drawing.Size(78, 17)
        Me.OExp_1.TabIndex = 22
        Me.OExp_1.TabStop = True
        Me.OExp_1.Text = "Exportados"
        Me.OExp_1.UseVisualStyleBackColor = False
        '
        'OExp_0
        '
        Me.OExp_0.AutoSize = True
        Me.OExp_0.BackColor = System.Drawing.Color.Transparent
        Me.OExp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OExp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OExp_0.Location = New System.Drawing.Point(8, 16)
        Me.OExp_0.Name = "OExp_0"
        Me.OExp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OExp_0.Size = New System.Drawing.Size(78, 17)
        Me.OExp_0.TabIndex = 21
        Me.OExp_0.TabStop = True
        Me.OExp_0.Text = "Pendientes"
        Me.OExp_0.UseVisualStyleBackColor = False
        '
        'FrVivo
        '
        Me.FrVivo.BackColor = System.Drawing.Color.Transparent
        Me.FrVivo.Controls.Add(Me.OVivo_2)
        Me.FrVivo.Controls.Add(Me.OVivo_1)
        Me.FrVivo.Controls.Add(Me.OVivo_0)
        Me.FrVivo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrVivo.Location = New System.Drawing.Point(167, 8)
        Me.FrVivo.Name = "FrVivo"
        Me.FrVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrVivo.Size = New System.Drawing.Size(107, 68)
        Me.FrVivo.TabIndex = 47
        Me.FrVivo.TabStop = False
        Me.FrVivo.Text = "Tipo"
        '
        'OVivo_2
        '
        Me.OVivo_2.AutoSize = True
        Me.OVivo_2.BackColor = System.Drawing.Color.Transparent
        Me.OVivo_2.Checked = True
        Me.OVivo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OVivo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OVivo_2.Location = New System.Drawing.Point(8, 45)
        Me.OVivo_2.Name = "OVivo_2"
        Me.OVivo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OVivo_2.Size = New System.Drawing.Size(55, 17)
        Me.OVivo_2.TabIndex = 41
        Me.OVivo_2.TabStop = True
        Me.OVivo_2.Text = "Todos"
        Me.OVivo_2.UseVisualStyleBackColor = False
        '
        'OVivo_1
        '
        Me.OVivo_1.AutoSize = True
        Me.OVivo_1.BackColor = System.Drawing.Color.Transparent
        Me.OVivo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OVivo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OVivo_1.Location = New System.Drawing.Point(8, 29)
        Me.OVivo_1.Name = "OVivo_1"
        Me.OVivo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OVivo_1.Size = New System.Drawing.Size(52, 17)
        Me.OVivo_1.TabIndex = 40
        Me.OVivo_1.TabStop = True
        Me.OVivo_1.Text = "Canal"
        Me.OVivo_1.UseVisualStyleBackColor = False
        '
        'OVivo_0
        '
        Me.OVivo_0.AutoSize = True
        Me.OVivo_0.BackColor = System.Drawing.Color.Transparent
        Me.OVivo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OVivo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OVivo_0.Location = New System.Drawing.Point(8, 13)
        Me.OVivo_0.Name = "OVivo_0"
        Me.OVivo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OVivo_0.Size = New System.Drawing.Size(46, 17)
        Me.OVivo_0.TabIndex = 39
        Me.OVivo_0.TabStop = True
        Me.OVivo_0.Text = "Vivo"
        Me.OVivo_0.UseVisualStyleBackColor = False
        '
        'GrTotales
        '
        Me.GrTotales.Controls.Add(Me.LKgCanal)
        Me.GrTotales.Controls.Add(Me.Label2)
        Me.GrTotales.Controls.Add(Me.LKgVivo)
        Me.GrTotales.Controls.Add(Me.Label10)
        Me.GrTotales.Controls.Add(Me.LImporte)
        Me.GrTotales.Controls.Add(Me.l_l_4)
        Me.GrTotales.Controls.Add(Me.LIrpf)
        Me.GrTotales.Controls.Add(Me.LIva)
        Me.GrTotales.Controls.Add(Me.LBase)
        Me.GrTotales.Controls.Add(Me.l_l_1)
        Me.GrTotales.Controls.Add(Me.l_l_0)
        Me.GrTotales.Controls.Add(Me.l_l_6)
        Me.GrTotales.Location = New System.Drawing.Point(584, 8)
        Me.GrTotales.Name = "GrTotales"
        Me.GrTotales.Size = New System.Drawing.Size(177, 148)
        Me.GrTotales.TabIndex = 46
        Me.GrTotales.TabStop = False
        Me.GrTotales.Text = "Totales"
        '
        'LKgCanal
        '
        Me.LKgCanal.BackColor = System.Drawing.SystemColors.Control
        Me.LKgCanal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LKgCanal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LKgCanal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LKgCanal.Location = New System.Drawing.Point(67, 124)
        Me.LKgCanal.Name = "LKgCanal"
        Me.LKgCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LKgCanal.Size = New System.Drawing.Size(94, 19)
        Me.LKgCanal.TabIndex = 59
        Me.LKgCanal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "Kg canal"
        '
        'LKgVivo
        '
        Me.LKgVivo.BackColor = System.Drawing.SystemColors.Control
        Me.LKgVivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LKgVivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LKgVivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LKgVivo.Location = New System.Drawing.Point(67, 104)
        Me.LKgVivo.Name = "LKgVivo"
        Me.LKgVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LKgVivo.Size = New System.Drawing.Size(94, 19)
        Me.LKgVivo.TabIndex = 55
        Me.LKgVivo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(4, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Kg vivo"
        '
        'LImporte
        '
        Me.LImporte.BackColor = System.Drawing.SystemColors.Control
        Me.LImporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LImporte.Location = New System.Drawing.Point(67, 76)
        Me.LImporte.Name = "LImporte"
        Me.LImporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporte.Size = New System.Drawing.Size(94, 19)
        Me.LImporte.TabIndex = 53
        Me.LImporte.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_l_4
        '
        Me.l_l_4.AutoSize = True
        Me.l_l_4.BackColor = System.Drawing.Color.Transparent
        Me.l_l_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_4.Location = New System.Drawing.Point(6, 61)
        Me.l_l_4.Name = "l_l_4"
        Me.l_l_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_4.Size = New System.Drawing.Size(22, 13)
        Me.l_l_4.TabIndex = 58
        Me.l_l_4.Text = "Irpf"
        '
        'LIrpf
        '
        Me.LIrpf.BackColor = System.Drawing.SystemColors.Control
        Me.LIrpf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIrpf.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIrpf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIrpf.Location = New System.Drawing.Point(67, 57)
        Me.LIrpf.Name = "LIrpf"
        Me.LIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIrpf.Size = New System.Drawing.Size(94, 19)
        Me.LIrpf.TabIndex = 57
        Me.LIrpf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LIva
        '
        Me.LIva.BackColor = System.Drawing.SystemColors.Control
        Me.LIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIva.Location = New System.Drawing.Point(67, 38)
        Me.LIva.Name = "LIva"
        Me.LIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIva.Size = New System.Drawing.Size(94, 19)
        Me.LIva.TabIndex = 52
        Me.LIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBase
        '
        Me.LBase.BackColor = System.Drawing.SystemColors.Control
        Me.LBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBase.Location = New System.Drawing.Point(67, 19)
        Me.LBase.Name = "LBase"
        Me.LBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBase.Size = New System.Drawing.Size(94, 19)
        Me.LBase.TabIndex = 56
        Me.LBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_l_1
        '
        Me.l_l_1.AutoSize = True
        Me.l_l_1.BackColor = System.Drawing.Color.Transparent
        Me.l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_1.Location = New System.Drawing.Point(4, 22)
        Me.l_l_1.Name = "l_l_1"
        Me.l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_1.Size = New System.Drawing.Size(31, 13)
        Me.l_l_1.TabIndex = 55
        Me.l_l_1.Text = "Base"
        '
        'l_l_0
        '
        Me.l_l_0.AutoSize = True
        Me.l_l_0.BackColor = System.Drawing.Color.Transparent
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_0.Location = New System.Drawing.Point(4, 79)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(31, 13)
        Me.l_l_0.TabIndex = 54
        Me.l_l_0.Text = "Total"
        '
        'l_l_6
        '
        Me.l_l_6.AutoSize = True
        Me.l_l_6.BackColor = System.Drawing.Color.Transparent
        Me.l_l_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_6.Location = New System.Drawing.Point(6, 41)
        Me.l_l_6.Name = "l_l_6"
        Me.l_l_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_6.Size = New System.Drawing.Size(24, 13)
        Me.l_l_6.TabIndex = 51
        Me.l_l_6.Text = "IVA"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ODivisa_0)
        Me.GroupBox1.Controls.Add(Me.ODivisa_1)
        Me.GroupBox1.Location = New System.Drawing.Point(290, 122)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(140, 30)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        '
        'ODivisa_0
        '
        Me.ODivisa_0.AutoSize = True
        Me.ODivisa_0.BackColor = System.Drawing.Color.Transparent
        Me.ODivisa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_0.Location = New System.Drawing.Point(24, 10)
        Me.ODivisa_0.Name = "ODivisa_0"
        Me.ODivisa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_0.Size = New System.Drawing.Size(46, 17)
        Me.ODivisa_0.TabIndex = 43
        Me.ODivisa_0.TabStop = True
        Me.ODivisa_0.Text = "PTS"
        Me.ODivisa_0.UseVisualStyleBackColor = False
        '
        'ODivisa_1
        '
        Me.ODivisa_1.AutoSize = True
        Me.ODivisa_1.BackColor = System.Drawing.Color.Transparent
        Me.ODivisa_1.Checked = True
        Me.ODivisa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_1.Location = New System.Drawing.Point(76, 10)
        Me.ODivisa_1.Name = "ODivisa_1"
        Me.ODivisa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_1.Size = New System.Drawing.Size(48, 17)
        Me.ODivisa_1.TabIndex = 42
        Me.ODivisa_1.TabStop = True
        Me.ODivisa_1.Text = "EUR"
        Me.ODivisa_1.UseVisualStyleBackColor = False
        '
        'GrProveedor
        '
        Me.GrProveedor.Controls.Add(Me.TTipoIva)
        Me.GrProveedor.Controls.Add(Me.LCentroCoste)
        Me.GrProveedor.Controls.Add(Me.TTercero)
        Me.GrProveedor.Controls.Add(Me.BTercero)
        Me.GrProveedor.Controls.Add(Me.TId)
        Me.GrProveedor.Controls.Add(Me.l_l_7)
        Me.GrProveedor.Controls.Add(Me.l_l_5)
        Me.GrProveedor.Location = New System.Drawing.Point(290, 8)
        Me.GrProveedor.Name = "GrProveedor"
        Me.GrProveedor.Size = New System.Drawing.Size(280, 90)
        Me.GrProveedor.TabIndex = 1
        Me.GrProveedor.TabStop = False
        Me.GrProveedor.Text = "Liquidación"
        '
        'TTipoIva
        '
        Me.TTipoIva.AcceptsReturn = True
        Me.TTipoIva.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoIva.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoIva.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoIva.Location = New System.Drawing.Point(69, 61)
        Me.TTipoIva.MaxLength = 0
        Me.TTipoIva.Name = "TTipoIva"
        Me.TTipoIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoIva.Size = New System.Drawing.Size(65, 20)
        Me.TTipoIva.TabIndex = 17
        '
        'LCentroCoste
        '
        Me.LCentroCoste.AutoSize = True
        Me.LCentroCoste.BackColor = System.Drawing.Color.Transparent
        Me.LCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentroCoste.Location = New System.Drawing.Point(2, 65)
        Me.LCentroCoste.Name = "LCentroCoste"
        Me.LCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentroCoste.Size = New System.Drawing.Size(45, 13)
        Me.LCentroCoste.TabIndex = 16
        Me.LCentroCoste.Text = "Tipo iva"
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(69, 40)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(65, 20)
        Me.TTercero.TabIndex = 5
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(135, 40)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 6
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(69, 19)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(205, 20)
        Me.TId.TabIndex = 1
        '
        'l_l_7
        '
        Me.l_l_7.AutoSize = True
        Me.l_l_7.BackColor = System.Drawing.Color.Transparent
        Me.l_l_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_7.Location = New System.Drawing.Point(2, 44)
        Me.l_l_7.Name = "l_l_7"
        Me.l_l_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_7.Size = New System.Drawing.Size(56, 13)
        Me.l_l_7.TabIndex = 4
        Me.l_l_7.Text = "Proveedor"
        '
        'l_l_5
        '
        Me.l_l_5.AutoSize = True
        Me.l_l_5.BackColor = System.Drawing.Color.Transparent
        Me.l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_5.Location = New System.Drawing.Point(2, 23)
        Me.l_l_5.Name = "l_l_5"
        Me.l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_5.Size = New System.Drawing.Size(16, 13)
        Me.l_l_5.TabIndex = 0
        Me.l_l_5.Text = "Id"
        '
        'GrFechaCierre
        '
        Me.GrFechaCierre.Controls.Add(Me.BFecha_3)
        Me.GrFechaCierre.Controls.Add(Me.BFecha_2)
        Me.GrFechaCierre.Controls.Add(Me.TFecha_3)
        Me.GrFechaCierre.Controls.Add(Me.TFecha_2)
        Me.GrFechaCierre.Controls.Add(Me.LFecha_2)
        Me.GrFechaCierre.Controls.Add(Me.LFecha_3)
        Me.GrFechaCierre.Location = New System.Drawing.Point(6, 82)
        Me.GrFechaCierre.Name = "GrFechaCierre"
        Me.GrFechaCierre.Size = New System.Drawing.Size(149, 70)
        Me.GrFechaCierre.TabIndex = 5
        Me.GrFechaCierre.TabStop = False
        Me.GrFechaCierre.Text = "Fecha de matanza"
        '
        'BFecha_3
        '
        Me.BFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_3.Location = New System.Drawing.Point(106, 41)
        Me.BFecha_3.Name = "BFecha_3"
        Me.BFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_3.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_3.TabIndex = 12
        Me.BFecha_3.Text = "..."
        Me.BFecha_3.UseVisualStyleBackColor = False
        '
        'BFecha_2
        '
        Me.BFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_2.Location = New System.Drawing.Point(106, 20)
        Me.BFecha_2.Name = "BFecha_2"
        Me.BFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_2.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_2.TabIndex = 11
        Me.BFecha_2.Text = "..."
        Me.BFecha_2.UseVisualStyleBackColor = False
        '
        'TFecha_3
        '
        Me.TFecha_3.AcceptsReturn = True
        Me.TFecha_3.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_3.Location = New System.Drawing.Point(36, 41)
        Me.TFecha_3.MaxLength = 0
        Me.TFecha_3.Name = "TFecha_3"
        Me.TFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_3.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_3.TabIndex = 10
        '
        'TFecha_2
        '
        Me.TFecha_2.AcceptsReturn = True
        Me.TFecha_2.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_2.Location = New System.Drawing.Point(36, 20)
        Me.TFecha_2.MaxLength = 0
        Me.TFecha_2.Name = "TFecha_2"
        Me.TFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_2.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_2.TabIndex = 9
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(2, 45)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_2.TabIndex = 14
        Me.LFecha_2.Text = "Final"
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(2, 24)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(34, 13)
        Me.LFecha_3.TabIndex = 13
        Me.LFecha_3.Text = "Inicial"
        '
        'GrFechaEntrega
        '
        Me.GrFechaEntrega.Controls.Add(Me.BFecha_1)
        Me.GrFechaEntrega.Controls.Add(Me.TFecha_1)
        Me.GrFechaEntrega.Controls.Add(Me.TFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.BFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_1)
        Me.GrFechaEntrega.Location = New System.Drawing.Point(6, 6)
        Me.GrFechaEntrega.Name = "GrFechaEntrega"
        Me.GrFechaEntrega.Size = New System.Drawing.Size(149, 70)
        Me.GrFechaEntrega.TabIndex = 4
        Me.GrFechaEntrega.TabStop = False
        Me.GrFechaEntrega.Text = "Fecha de compra"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(106, 41)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 16
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(36, 42)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_1.TabIndex = 18
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(36, 21)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_0.TabIndex = 19
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(106, 20)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 17
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(2, 25)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(34, 13)
        Me.LFecha_0.TabIndex = 21
        Me.LFecha_0.Text = "Inicial"
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(2, 46)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_1.TabIndex = 20
        Me.LFecha_1.Text = "Final"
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
        Me.LV.Location = New System.Drawing.Point(4, 242)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(816, 230)
        Me.LV.TabIndex = 51
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 475)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(824, 22)
        Me.StatusStrip1.TabIndex = 52
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(15, 17)
        Me.LInfo.Text = ".."
        '
        'FLiquidaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 497)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MainMenu1)
        Me.KeyPreview = True
        Me.Name = "FLiquidaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Liquidaciones"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabFiltros.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrVivo.ResumeLayout(False)
        Me.FrVivo.PerformLayout()
        Me.GrTotales.ResumeLayout(False)
        Me.GrTotales.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrProveedor.ResumeLayout(False)
        Me.GrProveedor.PerformLayout()
        Me.GrFechaCierre.ResumeLayout(False)
        Me.GrFechaCierre.PerformLayout()
        Me.GrFechaEntrega.ResumeLayout(False)
        Me.GrFechaEntrega.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MeActual As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeActualEditar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeActualImprimir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeActualBarra1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MeActualBorrar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeActualBarra2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MeActualPrecioPrimera As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeActualPagar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeSeleccion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeSelExportar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeSelImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_ImprimirLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabFiltros As System.Windows.Forms.TabPage
    Friend WithEvents GrTotales As System.Windows.Forms.GroupBox
    Public WithEvents LKgVivo As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LImporte As System.Windows.Forms.Label
    Public WithEvents l_l_4 As System.Windows.Forms.Label
    Public WithEvents LIrpf As System.Windows.Forms.Label
    Public WithEvents LIva As System.Windows.Forms.Label
    Public WithEvents LBase As System.Windows.Forms.Label
    Public WithEvents l_l_1 As System.Windows.Forms.Label
    Public WithEvents l_l_0 As System.Windows.Forms.Label
    Public WithEvents l_l_6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents ODivisa_0 As System.Windows.Forms.RadioButton
    Public WithEvents ODivisa_1 As System.Windows.Forms.RadioButton
    Friend WithEvents GrProveedor As System.Windows.Forms.GroupBox
    Public WithEvents TTipoIva As System.Windows.Forms.TextBox
    Public WithEvents LCentroCoste As System.Windows.Forms.Label
    Public WithEvents TTercero As System.Windows.Forms.TextBox
    Public WithEvents BTercero As System.Windows.Forms.Button
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents l_l_7 As System.Windows.Forms.Label
    Public WithEvents l_l_5 As System.Windows.Forms.Label
    Friend WithEvents GrFechaCierre As System.Windows.Forms.GroupBox
    Public WithEvents BFecha_3 As System.Windows.Forms.Button
    Public WithEvents BFecha_2 As System.Windows.Forms.Button
    Public WithEvents TFecha_3 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_2 As System.Windows.Forms.TextBox
    Public WithEvents LFecha_2 As System.Windows.Forms.Label
    Public WithEvents LFecha_3 As System.Windows.Forms.Label
    Friend WithEvents GrFechaEntrega As System.Windows.Forms.GroupBox
    Public WithEvents BFecha_1 As System.Windows.Forms.Button
    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Public WithEvents BFecha_0 As System.Windows.Forms.Button
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents FrVivo As System.Windows.Forms.GroupBox
    Public WithEvents OVivo_2 As System.Windows.Forms.RadioButton
    Public WithEvents OVivo_1 As System.Windows.Forms.RadioButton
    Public WithEvents OVivo_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents OExp_2 As System.Windows.Forms.RadioButton
    Public WithEvents OExp_1 As System.Windows.Forms.RadioButton
    Public WithEvents OExp_0 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ImprimirLiq As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImprimirListado As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImprimirLista As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeListaRetenciones As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LKgCanal As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StrInformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
