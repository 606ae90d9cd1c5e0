Namespace StrTrazabilidad
Partial Class FMatanzaPorcino
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatanzaPorcino))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MeMantenimiento = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEvdebexCambioPeso = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeRangosEvdebex = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActual = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeDatosTercero = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistrarDecomisoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccionCambiar_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccionCambiar_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccionCambiar_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccionCambiar_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccionCambiar_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeMaquilaMarcar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeMaquilaDesmarcar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarIncidenciaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Check9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarraAct = New System.Windows.Forms.ToolStripSeparator()
        Me.MeSeleccionaActArticulos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSelBarra01 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeSelTabla = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeMoverTabla = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionBorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimirBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeConfiguracionImpresora = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeIncidencias = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeIncNueva = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeIncMostrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeIncBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeIncEvdebex = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictTop = New System.Windows.Forms.Panel()
        Me.BImprimirMenu = New System.Windows.Forms.Button()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.BRellenar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LGenericosPeso = New System.Windows.Forms.Label()
        Me.LGenericosNumero = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CoTransformacionTipo = New System.Windows.Forms.ComboBox()
        Me.TFechaTransfFin = New System.Windows.Forms.TextBox()
        Me.TFechaTransfIni = New System.Windows.Forms.TextBox()
        Me.BFechaTransfFin = New System.Windows.Forms.Button()
        Me.BFechaTransfIni = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LNSO = New System.Windows.Forms.Label()
        Me.LNSO2 = New System.Windows.Forms.Label()
        Me.LImporte = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LKGs = New System.Windows.Forms.Label()
        Me.LUds = New System.Windows.Forms.Label()
        Me.FrPartida = New System.Windows.Forms.GroupBox()
        Me.BLiqMaquila = New System.Windows.Forms.Button()
        Me.BComprar = New System.Windows.Forms.Button()
        Me.BActArticulos = New System.Windows.Forms.Button()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BIncidencias = New System.Windows.Forms.Button()
        Me.BGenPartida = New System.Windows.Forms.Button()
        Me.BPrecio = New System.Windows.Forms.Button()
        Me.LGranja = New System.Windows.Forms.Label()
        Me.FrExpe = New System.Windows.Forms.GroupBox()
        Me.TPedidoVenta = New System.Windows.Forms.TextBox()
        Me.L_L_3 = New System.Windows.Forms.Label()
        Me.FrMaquila = New System.Windows.Forms.GroupBox()
        Me.OMaq_2 = New System.Windows.Forms.RadioButton()
        Me.OMaq_1 = New System.Windows.Forms.RadioButton()
        Me.OMaq_0 = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.TPeso_1 = New System.Windows.Forms.TextBox()
        Me.TPeso_0 = New System.Windows.Forms.TextBox()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.FrVer = New System.Windows.Forms.GroupBox()
        Me.OVer_2 = New System.Windows.Forms.RadioButton()
        Me.OVer_1 = New System.Windows.Forms.RadioButton()
        Me.OVer_0 = New System.Windows.Forms.RadioButton()
        Me.FrSeleccion = New System.Windows.Forms.GroupBox()
        Me.TTipoMat = New System.Windows.Forms.TextBox()
        Me.BTipoMat = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TCodArticulo = New System.Windows.Forms.TextBox()
        Me.TPartida = New System.Windows.Forms.TextBox()
        Me.BPartida = New System.Windows.Forms.Button()
        Me.TCodTercero = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.L_L_0 = New System.Windows.Forms.Label()
        Me.L_L_2 = New System.Windows.Forms.Label()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.FrFechas_0 = New System.Windows.Forms.GroupBox()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.PanelInfCab = New DevExpress.XtraEditors.PanelControl()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GenerarRegistrosAlmacenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MainMenu1.SuspendLayout()
        Me.PictTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrPartida.SuspendLayout()
        Me.FrExpe.SuspendLayout()
        Me.FrMaquila.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.FrVer.SuspendLayout()
        Me.FrSeleccion.SuspendLayout()
        Me.FrFechas_0.SuspendLayout()
        CType(Me.PanelInfCab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfCab.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeMantenimiento, Me.MeActual, Me.MeSeleccion, Me.MeImprimir, Me.MeIncidencias})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(792, 24)
        Me.MainMenu1.TabIndex = 52
        '
        'MeMantenimiento
        '
        Me.MeMantenimiento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeEvdebexCambioPeso, Me.MeRangosEvdebex})
        Me.MeMantenimiento.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MeMantenimiento.Name = "MeMantenimiento"
        Me.MeMantenimiento.Size = New System.Drawing.Size(101, 20)
        Me.MeMantenimiento.Text = "Mantenimiento"
        '
        'MeEvdebexCambioPeso
        '
        Me.MeEvdebexCambioPeso.Name = "MeEvdebexCambioPeso"
        Me.MeEvdebexCambioPeso.Size = New System.Drawing.Size(457, 22)
        Me.MeEvdebexCambioPeso.Text = "Definición de tipos de cambios de artículos por defecto o exceso de peso"
        '
        'MeRangosEvdebex
        '
        Me.MeRangosEvdebex.Name = "MeRangosEvdebex"
        Me.MeRangosEvdebex.Size = New System.Drawing.Size(457, 22)
        Me.MeRangosEvdebex.Text = "Rangos de pesos para cada tipo de cambio de artículos"
        '
        'MeActual
        '
        Me.MeActual.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeDatosTercero, Me.ToolStripSeparator1, Me.RegistrarDecomisoMenuItem})
        Me.MeActual.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeActual.Name = "MeActual"
        Me.MeActual.Size = New System.Drawing.Size(53, 20)
        Me.MeActual.Text = "Actual"
        '
        'MeDatosTercero
        '
        Me.MeDatosTercero.Name = "MeDatosTercero"
        Me.MeDatosTercero.Size = New System.Drawing.Size(306, 22)
        Me.MeDatosTercero.Text = "Datos de liquidación asociados al proveedor"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(303, 6)
        '
        'RegistrarDecomisoMenuItem
        '
        Me.RegistrarDecomisoMenuItem.Name = "RegistrarDecomisoMenuItem"
        Me.RegistrarDecomisoMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.RegistrarDecomisoMenuItem.Text = "Registrar incidencia"
        '
        'MeSeleccion
        '
        Me.MeSeleccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeSeleccionCambiar_0, Me.MeSeleccionCambiar_1, Me.MeSeleccionCambiar_2, Me.MeSeleccionCambiar_3, Me.MeSeleccionCambiar_4, Me.MeMaquilaMarcar, Me.MeMaquilaDesmarcar, Me.ToolStripSeparator5, Me.GenerarRegistrosAlmacenMenuItem, Me.ToolStripSeparator3, Me.CambiarIncidenciaMenuItem, Me.MeBarraAct, Me.MeSeleccionaActArticulos, Me.MeSelBarra01, Me.MeSelTabla, Me.MeMoverTabla, Me.ToolStripSeparator4, Me.SeleccionBorrarMenuItem})
        Me.MeSeleccion.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeSeleccion.Name = "MeSeleccion"
        Me.MeSeleccion.Size = New System.Drawing.Size(72, 20)
        Me.MeSeleccion.Text = "Selección "
        '
        'MeSeleccionCambiar_0
        '
        Me.MeSeleccionCambiar_0.Name = "MeSeleccionCambiar_0"
        Me.MeSeleccionCambiar_0.Size = New System.Drawing.Size(277, 22)
        Me.MeSeleccionCambiar_0.Text = "Cambiar tercero"
        '
        'MeSeleccionCambiar_1
        '
        Me.MeSeleccionCambiar_1.Name = "MeSeleccionCambiar_1"
        Me.MeSeleccionCambiar_1.Size = New System.Drawing.Size(277, 22)
        Me.MeSeleccionCambiar_1.Text = "Cambiar artículo"
        '
        'MeSeleccionCambiar_2
        '
        Me.MeSeleccionCambiar_2.Name = "MeSeleccionCambiar_2"
        Me.MeSeleccionCambiar_2.Size = New System.Drawing.Size(277, 22)
        Me.MeSeleccionCambiar_2.Text = "Cambiar fecha de matanza"
        '
        'MeSeleccionCambiar_3
        '
        Me.MeSeleccionCambiar_3.Name = "MeSeleccionCambiar_3"
        Me.MeSeleccionCambiar_3.Size = New System.Drawing.Size(277, 22)
        Me.MeSeleccionCambiar_3.Text = "Cambiar partida"
        '
        'MeSeleccionCambiar_4
        '
        Me.MeSeleccionCambiar_4.Name = "MeSeleccionCambiar_4"
        Me.MeSeleccionCambiar_4.Size = New System.Drawing.Size(277, 22)
        Me.MeSeleccionCambiar_4.Text = "Cambiar tara"
        '
        'MeMaquilaMarcar
        '
        Me.MeMaquilaMarcar.Name = "MeMaquilaMarcar"
        Me.MeMaquilaMarcar.Size = New System.Drawing.Size(277, 22)
        Me.MeMaquilaMarcar.Text = "Marcar como maquila"
        '
        'MeMaquilaDesmarcar
        '
        Me.MeMaquilaDesmarcar.Name = "MeMaquilaDesmarcar"
        Me.MeMaquilaDesmarcar.Size = New System.Drawing.Size(277, 22)
        Me.MeMaquilaDesmarcar.Text = "Quitar marca maquila"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(274, 6)
        '
        'CambiarIncidenciaMenuItem
        '
        Me.CambiarIncidenciaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Check1ToolStripMenuItem, Me.Check2ToolStripMenuItem, Me.Check3ToolStripMenuItem, Me.Check4ToolStripMenuItem, Me.Check5ToolStripMenuItem, Me.Check6ToolStripMenuItem, Me.Check7ToolStripMenuItem, Me.Check8ToolStripMenuItem, Me.Check9ToolStripMenuItem})
        Me.CambiarIncidenciaMenuItem.Name = "CambiarIncidenciaMenuItem"
        Me.CambiarIncidenciaMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.CambiarIncidenciaMenuItem.Text = "Cambiar incidencia"
        '
        'Check1ToolStripMenuItem
        '
        Me.Check1ToolStripMenuItem.Name = "Check1ToolStripMenuItem"
        Me.Check1ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check1ToolStripMenuItem.Text = "Check1"
        '
        'Check2ToolStripMenuItem
        '
        Me.Check2ToolStripMenuItem.Name = "Check2ToolStripMenuItem"
        Me.Check2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check2ToolStripMenuItem.Text = "Check2"
        '
        'Check3ToolStripMenuItem
        '
        Me.Check3ToolStripMenuItem.Name = "Check3ToolStripMenuItem"
        Me.Check3ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check3ToolStripMenuItem.Text = "Check3"
        '
        'Check4ToolStripMenuItem
        '
        Me.Check4ToolStripMenuItem.Name = "Check4ToolStripMenuItem"
        Me.Check4ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check4ToolStripMenuItem.Text = "Check4"
        '
        'Check5ToolStripMenuItem
        '
        Me.Check5ToolStripMenuItem.Name = "Check5ToolStripMenuItem"
        Me.Check5ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check5ToolStripMenuItem.Text = "Check5"
        '
        'Check6ToolStripMenuItem
        '
        Me.Check6ToolStripMenuItem.Name = "Check6ToolStripMenuItem"
        Me.Check6ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check6ToolStripMenuItem.Text = "Check6"
        '
        'Check7ToolStripMenuItem
        '
        Me.Check7ToolStripMenuItem.Name = "Check7ToolStripMenuItem"
        Me.Check7ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check7ToolStripMenuItem.Text = "Check7"
        '
        'Check8ToolStripMenuItem
        '
        Me.Check8ToolStripMenuItem.Name = "Check8ToolStripMenuItem"
        Me.Check8ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check8ToolStripMenuItem.Text = "Check8"
        '
        'Check9ToolStripMenuItem
        '
        Me.Check9ToolStripMenuItem.Name = "Check9ToolStripMenuItem"
        Me.Check9ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.Check9ToolStripMenuItem.Text = "Check9"
        '
        'MeBarraAct
        '
        Me.MeBarraAct.Name = "MeBarraAct"
        Me.MeBarraAct.Size = New System.Drawing.Size(274, 6)
        '
        'MeSeleccionaActArticulos
        '
        Me.MeSeleccionaActArticulos.Name = "MeSeleccionaActArticulos"
        Me.MeSeleccionaActArticulos.Size = New System.Drawing.Size(277, 22)
        Me.MeSeleccionaActArticulos.Text = "Actualizar artículos según clasificación"
        '
        'MeSelBarra01
        '
        Me.MeSelBarra01.Name = "MeSelBarra01"
        Me.MeSelBarra01.Size = New System.Drawing.Size(274, 6)
        '
        'MeSelTabla
        '
        Me.MeSelTabla.Name = "MeSelTabla"
        Me.MeSelTabla.Size = New System.Drawing.Size(277, 22)
        Me.MeSelTabla.Text = "Seleccionar origen de datos"
        '
        'MeMoverTabla
        '
        Me.MeMoverTabla.Name = "MeMoverTabla"
        Me.MeMoverTabla.Size = New System.Drawing.Size(277, 22)
        Me.MeMoverTabla.Text = "Mover de tabla"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(274, 6)
        '
        'SeleccionBorrarMenuItem
        '
        Me.SeleccionBorrarMenuItem.Name = "SeleccionBorrarMenuItem"
        Me.SeleccionBorrarMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.SeleccionBorrarMenuItem.Text = "Borrar"
        '
        'MeImprimir
        '
        Me.MeImprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StrInformesMenuItem, Me.MeImprimirBarra1, Me.MeConfiguracionImpresora, Me.ToolStripSeparator2})
        Me.MeImprimir.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeImprimir.Name = "MeImprimir"
        Me.MeImprimir.Size = New System.Drawing.Size(65, 20)
        Me.MeImprimir.Text = "Imprimir"
        '
        'StrInformesMenuItem
        '
        Me.StrInformesMenuItem.Name = "StrInformesMenuItem"
        Me.StrInformesMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.StrInformesMenuItem.Text = " Listado StrInformes"
        '
        'MeImprimirBarra1
        '
        Me.MeImprimirBarra1.Name = "MeImprimirBarra1"
        Me.MeImprimirBarra1.Size = New System.Drawing.Size(219, 6)
        '
        'MeConfiguracionImpresora
        '
        Me.MeConfiguracionImpresora.Name = "MeConfiguracionImpresora"
        Me.MeConfiguracionImpresora.Size = New System.Drawing.Size(222, 22)
        Me.MeConfiguracionImpresora.Text = "Configuración de impresora"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(219, 6)
        '
        'MeIncidencias
        '
        Me.MeIncidencias.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeIncNueva, Me.MeIncMostrar, Me.MeIncBarra1, Me.MeIncEvdebex})
        Me.MeIncidencias.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeIncidencias.Name = "MeIncidencias"
        Me.MeIncidencias.Size = New System.Drawing.Size(95, 20)
        Me.MeIncidencias.Text = "MeIncidencias"
        Me.MeIncidencias.Visible = False
        '
        'MeIncNueva
        '
        Me.MeIncNueva.Name = "MeIncNueva"
        Me.MeIncNueva.Size = New System.Drawing.Size(383, 22)
        Me.MeIncNueva.Text = "Introducir nueva incidencia"
        '
        'MeIncMostrar
        '
        Me.MeIncMostrar.Name = "MeIncMostrar"
        Me.MeIncMostrar.Size = New System.Drawing.Size(383, 22)
        Me.MeIncMostrar.Text = "Mostrar incidencias"
        '
        'MeIncBarra1
        '
        Me.MeIncBarra1.Name = "MeIncBarra1"
        Me.MeIncBarra1.Size = New System.Drawing.Size(380, 6)
        '
        'MeIncEvdebex
        '
        Me.MeIncEvdebex.Name = "MeIncEvdebex"
        Me.MeIncEvdebex.Size = New System.Drawing.Size(383, 22)
        Me.MeIncEvdebex.Text = "Definición de incidencias (marcar ch_pesada_recepción=1)"
        '
        'PictTop
        '
        Me.PictTop.BackColor = System.Drawing.SystemColors.Control
        Me.PictTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictTop.Controls.Add(Me.BImprimirMenu)
        Me.PictTop.Controls.Add(Me.BBorrar)
        Me.PictTop.Controls.Add(Me.BEditar)
        Me.PictTop.Controls.Add(Me.BRellenar)
        Me.PictTop.Controls.Add(Me.BCerrar)
        Me.PictTop.Controls.Add(Me.BNuevo)
        Me.PictTop.Controls.Add(Me.BCopiar)
        Me.PictTop.Controls.Add(Me.BImprimir)
        Me.PictTop.Controls.Add(Me.LInfo)
        Me.PictTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictTop.Location = New System.Drawing.Point(0, 24)
        Me.PictTop.Name = "PictTop"
        Me.PictTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictTop.Size = New System.Drawing.Size(792, 41)
        Me.PictTop.TabIndex = 53
        Me.PictTop.TabStop = True
        '
        'BImprimirMenu
        '
        Me.BImprimirMenu.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimirMenu.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimirMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimirMenu.Image = CType(resources.GetObject("BImprimirMenu.Image"), System.Drawing.Image)
        Me.BImprimirMenu.Location = New System.Drawing.Point(376, 0)
        Me.BImprimirMenu.Name = "BImprimirMenu"
        Me.BImprimirMenu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimirMenu.Size = New System.Drawing.Size(17, 37)
        Me.BImprimirMenu.TabIndex = 51
        Me.BImprimirMenu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BImprimirMenu.UseVisualStyleBackColor = False
        '
        'BBorrar
        '
        Me.BBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar.Image = CType(resources.GetObject("BBorrar.Image"), System.Drawing.Image)
        Me.BBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BBorrar.Location = New System.Drawing.Point(220, 0)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar.Size = New System.Drawing.Size(61, 37)
        Me.BBorrar.TabIndex = 52
        Me.BBorrar.Text = "Borrar"
        Me.BBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BBorrar.UseVisualStyleBackColor = False
        '
        'BEditar
        '
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar.Location = New System.Drawing.Point(160, 0)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar.Size = New System.Drawing.Size(61, 37)
        Me.BEditar.TabIndex = 54
        Me.BEditar.Text = "&Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEditar.UseVisualStyleBackColor = False
        '
        'BRellenar
        '
        Me.BRellenar.BackColor = System.Drawing.SystemColors.Control
        Me.BRellenar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRellenar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRellenar.Image = CType(resources.GetObject("BRellenar.Image"), System.Drawing.Image)
        Me.BRellenar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BRellenar.Location = New System.Drawing.Point(0, 0)
        Me.BRellenar.Name = "BRellenar"
        Me.BRellenar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRellenar.Size = New System.Drawing.Size(94, 37)
        Me.BRellenar.TabIndex = 0
        Me.BRellenar.Text = "&Rehacer lista"
        Me.BRellenar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRellenar.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(716, 0)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(65, 37)
        Me.BCerrar.TabIndex = 57
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'BNuevo
        '
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo.Location = New System.Drawing.Point(100, 0)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo.Size = New System.Drawing.Size(61, 37)
        Me.BNuevo.TabIndex = 56
        Me.BNuevo.Text = "&Nuevo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo.UseVisualStyleBackColor = False
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = CType(resources.GetObject("BCopiar.Image"), System.Drawing.Image)
        Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCopiar.Location = New System.Drawing.Point(412, 0)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(73, 37)
        Me.BCopiar.TabIndex = 55
        Me.BCopiar.Text = "Copiar lista"
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'BImprimir
        '
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir.Image = CType(resources.GetObject("BImprimir.Image"), System.Drawing.Image)
        Me.BImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BImprimir.Location = New System.Drawing.Point(308, 0)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir.Size = New System.Drawing.Size(69, 37)
        Me.BImprimir.TabIndex = 53
        Me.BImprimir.Text = "&Imprimir"
        Me.BImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(636, 12)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(77, 17)
        Me.LInfo.TabIndex = 59
        Me.LInfo.Text = "Info...."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.LNSO)
        Me.Panel1.Controls.Add(Me.LNSO2)
        Me.Panel1.Controls.Add(Me.LImporte)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.LKGs)
        Me.Panel1.Controls.Add(Me.LUds)
        Me.Panel1.Controls.Add(Me.FrPartida)
        Me.Panel1.Controls.Add(Me.FrExpe)
        Me.Panel1.Controls.Add(Me.FrMaquila)
        Me.Panel1.Controls.Add(Me.Frame2)
        Me.Panel1.Controls.Add(Me.FrVer)
        Me.Panel1.Controls.Add(Me.FrSeleccion)
        Me.Panel1.Controls.Add(Me.FrFechas_0)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 65)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 174)
        Me.Panel1.TabIndex = 54
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.LGenericosPeso)
        Me.GroupBox2.Controls.Add(Me.LGenericosNumero)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(673, 91)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(112, 63)
        Me.GroupBox2.TabIndex = 59
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Genéricos"
        '
        'LGenericosPeso
        '
        Me.LGenericosPeso.BackColor = System.Drawing.SystemColors.Control
        Me.LGenericosPeso.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGenericosPeso.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenericosPeso.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LGenericosPeso.Location = New System.Drawing.Point(40, 40)
        Me.LGenericosPeso.Name = "LGenericosPeso"
        Me.LGenericosPeso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenericosPeso.Size = New System.Drawing.Size(70, 17)
        Me.LGenericosPeso.TabIndex = 59
        Me.LGenericosPeso.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LGenericosPeso, "Kg sin oreo")
        '
        'LGenericosNumero
        '
        Me.LGenericosNumero.BackColor = System.Drawing.SystemColors.Control
        Me.LGenericosNumero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGenericosNumero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGenericosNumero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LGenericosNumero.Location = New System.Drawing.Point(40, 22)
        Me.LGenericosNumero.Name = "LGenericosNumero"
        Me.LGenericosNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGenericosNumero.Size = New System.Drawing.Size(70, 17)
        Me.LGenericosNumero.TabIndex = 58
        Me.LGenericosNumero.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LGenericosNumero, "Kg sin oreo")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(3, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(19, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Nº"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(3, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Peso"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.CoTransformacionTipo)
        Me.GroupBox1.Controls.Add(Me.TFechaTransfFin)
        Me.GroupBox1.Controls.Add(Me.TFechaTransfIni)
        Me.GroupBox1.Controls.Add(Me.BFechaTransfFin)
        Me.GroupBox1.Controls.Add(Me.BFechaTransfIni)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(198, 81)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(149, 87)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Transformación"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 57
        Me.Label6.Text = "Tipo"
        '
        'CoTransformacionTipo
        '
        Me.CoTransformacionTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTransformacionTipo.FormattingEnabled = True
        Me.CoTransformacionTipo.Location = New System.Drawing.Point(43, 61)
        Me.CoTransformacionTipo.Name = "CoTransformacionTipo"
        Me.CoTransformacionTipo.Size = New System.Drawing.Size(100, 21)
        Me.CoTransformacionTipo.TabIndex = 56
        '
        'TFechaTransfFin
        '
        Me.TFechaTransfFin.AcceptsReturn = True
        Me.TFechaTransfFin.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaTransfFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaTransfFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaTransfFin.Location = New System.Drawing.Point(43, 40)
        Me.TFechaTransfFin.MaxLength = 0
        Me.TFechaTransfFin.Name = "TFechaTransfFin"
        Me.TFechaTransfFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaTransfFin.Size = New System.Drawing.Size(75, 20)
        Me.TFechaTransfFin.TabIndex = 16
        '
        'TFechaTransfIni
        '
        Me.TFechaTransfIni.AcceptsReturn = True
        Me.TFechaTransfIni.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaTransfIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaTransfIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaTransfIni.Location = New System.Drawing.Point(43, 19)
        Me.TFechaTransfIni.MaxLength = 0
        Me.TFechaTransfIni.Name = "TFechaTransfIni"
        Me.TFechaTransfIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaTransfIni.Size = New System.Drawing.Size(75, 20)
        Me.TFechaTransfIni.TabIndex = 13
        '
        'BFechaTransfFin
        '
        Me.BFechaTransfFin.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaTransfFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaTransfFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaTransfFin.Location = New System.Drawing.Point(120, 40)
        Me.BFechaTransfFin.Name = "BFechaTransfFin"
        Me.BFechaTransfFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaTransfFin.Size = New System.Drawing.Size(25, 21)
        Me.BFechaTransfFin.TabIndex = 17
        Me.BFechaTransfFin.Text = "..."
        Me.BFechaTransfFin.UseVisualStyleBackColor = False
        '
        'BFechaTransfIni
        '
        Me.BFechaTransfIni.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaTransfIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaTransfIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaTransfIni.Location = New System.Drawing.Point(120, 19)
        Me.BFechaTransfIni.Name = "BFechaTransfIni"
        Me.BFechaTransfIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaTransfIni.Size = New System.Drawing.Size(25, 21)
        Me.BFechaTransfIni.TabIndex = 14
        Me.BFechaTransfIni.Text = "..."
        Me.BFechaTransfIni.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Desde"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Hasta"
        '
        'LNSO
        '
        Me.LNSO.BackColor = System.Drawing.SystemColors.Control
        Me.LNSO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNSO.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNSO.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNSO.Location = New System.Drawing.Point(673, 38)
        Me.LNSO.Name = "LNSO"
        Me.LNSO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNSO.Size = New System.Drawing.Size(89, 17)
        Me.LNSO.TabIndex = 57
        Me.LNSO.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LNSO, "Kg sin oreo")
        '
        'LNSO2
        '
        Me.LNSO2.AutoSize = True
        Me.LNSO2.BackColor = System.Drawing.SystemColors.Control
        Me.LNSO2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNSO2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNSO2.Location = New System.Drawing.Point(765, 38)
        Me.LNSO2.Name = "LNSO2"
        Me.LNSO2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNSO2.Size = New System.Drawing.Size(20, 13)
        Me.LNSO2.TabIndex = 56
        Me.LNSO2.Text = "Kg"
        '
        'LImporte
        '
        Me.LImporte.BackColor = System.Drawing.SystemColors.Control
        Me.LImporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporte.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImporte.Location = New System.Drawing.Point(673, 67)
        Me.LImporte.Name = "LImporte"
        Me.LImporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporte.Size = New System.Drawing.Size(89, 21)
        Me.LImporte.TabIndex = 55
        Me.LImporte.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(673, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Importe:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(765, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Kg"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(765, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Ud"
        '
        'LKGs
        '
        Me.LKGs.BackColor = System.Drawing.SystemColors.Control
        Me.LKGs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LKGs.Cursor = System.Windows.Forms.Cursors.Default
        Me.LKGs.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LKGs.Location = New System.Drawing.Point(673, 22)
        Me.LKGs.Name = "LKGs"
        Me.LKGs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LKGs.Size = New System.Drawing.Size(89, 17)
        Me.LKGs.TabIndex = 52
        Me.LKGs.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LKGs, "KG con oreo")
        '
        'LUds
        '
        Me.LUds.BackColor = System.Drawing.SystemColors.Control
        Me.LUds.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUds.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LUds.Location = New System.Drawing.Point(673, 6)
        Me.LUds.Name = "LUds"
        Me.LUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUds.Size = New System.Drawing.Size(89, 17)
        Me.LUds.TabIndex = 50
        Me.LUds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FrPartida
        '
        Me.FrPartida.BackColor = System.Drawing.SystemColors.Control
        Me.FrPartida.Controls.Add(Me.BLiqMaquila)
        Me.FrPartida.Controls.Add(Me.BComprar)
        Me.FrPartida.Controls.Add(Me.BActArticulos)
        Me.FrPartida.Controls.Add(Me.TCentro)
        Me.FrPartida.Controls.Add(Me.BIncidencias)
        Me.FrPartida.Controls.Add(Me.BGenPartida)
        Me.FrPartida.Controls.Add(Me.BPrecio)
        Me.FrPartida.Controls.Add(Me.LGranja)
        Me.FrPartida.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrPartida.Location = New System.Drawing.Point(548, 6)
        Me.FrPartida.Name = "FrPartida"
        Me.FrPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPartida.Size = New System.Drawing.Size(119, 165)
        Me.FrPartida.TabIndex = 49
        Me.FrPartida.TabStop = False
        Me.FrPartida.Text = "Partida actual"
        '
        'BLiqMaquila
        '
        Me.BLiqMaquila.BackColor = System.Drawing.SystemColors.Control
        Me.BLiqMaquila.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLiqMaquila.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLiqMaquila.Location = New System.Drawing.Point(4, 142)
        Me.BLiqMaquila.Name = "BLiqMaquila"
        Me.BLiqMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLiqMaquila.Size = New System.Drawing.Size(103, 21)
        Me.BLiqMaquila.TabIndex = 61
        Me.BLiqMaquila.Text = "Liq. maquila"
        Me.BLiqMaquila.UseVisualStyleBackColor = False
        '
        'BComprar
        '
        Me.BComprar.BackColor = System.Drawing.SystemColors.Control
        Me.BComprar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BComprar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComprar.Location = New System.Drawing.Point(4, 121)
        Me.BComprar.Name = "BComprar"
        Me.BComprar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BComprar.Size = New System.Drawing.Size(103, 21)
        Me.BComprar.TabIndex = 47
        Me.BComprar.Text = "Comprar"
        Me.BComprar.UseVisualStyleBackColor = False
        '
        'BActArticulos
        '
        Me.BActArticulos.BackColor = System.Drawing.SystemColors.Control
        Me.BActArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BActArticulos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BActArticulos.Location = New System.Drawing.Point(4, 100)
        Me.BActArticulos.Name = "BActArticulos"
        Me.BActArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BActArticulos.Size = New System.Drawing.Size(103, 21)
        Me.BActArticulos.TabIndex = 60
        Me.BActArticulos.Text = "Act.artículos"
        Me.BActArticulos.UseVisualStyleBackColor = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(46, 58)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(61, 20)
        Me.TCentro.TabIndex = 48
        '
        'BIncidencias
        '
        Me.BIncidencias.BackColor = System.Drawing.SystemColors.Control
        Me.BIncidencias.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIncidencias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIncidencias.Location = New System.Drawing.Point(4, 79)
        Me.BIncidencias.Name = "BIncidencias"
        Me.BIncidencias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIncidencias.Size = New System.Drawing.Size(103, 21)
        Me.BIncidencias.TabIndex = 46
        Me.BIncidencias.Text = "Incidencias"
        Me.BIncidencias.UseVisualStyleBackColor = False
        '
        'BGenPartida
        '
        Me.BGenPartida.BackColor = System.Drawing.SystemColors.Control
        Me.BGenPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGenPartida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGenPartida.Location = New System.Drawing.Point(4, 37)
        Me.BGenPartida.Name = "BGenPartida"
        Me.BGenPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGenPartida.Size = New System.Drawing.Size(103, 21)
        Me.BGenPartida.TabIndex = 45
        Me.BGenPartida.Text = "Registrar partida"
        Me.BGenPartida.UseVisualStyleBackColor = False
        '
        'BPrecio
        '
        Me.BPrecio.BackColor = System.Drawing.SystemColors.Control
        Me.BPrecio.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPrecio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPrecio.Location = New System.Drawing.Point(4, 16)
        Me.BPrecio.Name = "BPrecio"
        Me.BPrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPrecio.Size = New System.Drawing.Size(103, 21)
        Me.BPrecio.TabIndex = 23
        Me.BPrecio.Text = "Precios maquila"
        Me.BPrecio.UseVisualStyleBackColor = False
        Me.BPrecio.Visible = False
        '
        'LGranja
        '
        Me.LGranja.AutoSize = True
        Me.LGranja.BackColor = System.Drawing.SystemColors.Control
        Me.LGranja.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGranja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGranja.Location = New System.Drawing.Point(6, 61)
        Me.LGranja.Name = "LGranja"
        Me.LGranja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGranja.Size = New System.Drawing.Size(38, 13)
        Me.LGranja.TabIndex = 49
        Me.LGranja.Text = "Granja"
        '
        'FrExpe
        '
        Me.FrExpe.BackColor = System.Drawing.SystemColors.Control
        Me.FrExpe.Controls.Add(Me.TPedidoVenta)
        Me.FrExpe.Controls.Add(Me.L_L_3)
        Me.FrExpe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrExpe.Location = New System.Drawing.Point(6, 131)
        Me.FrExpe.Name = "FrExpe"
        Me.FrExpe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrExpe.Size = New System.Drawing.Size(189, 37)
        Me.FrExpe.TabIndex = 48
        Me.FrExpe.TabStop = False
        '
        'TPedidoVenta
        '
        Me.TPedidoVenta.AcceptsReturn = True
        Me.TPedidoVenta.BackColor = System.Drawing.SystemColors.Window
        Me.TPedidoVenta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPedidoVenta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPedidoVenta.Location = New System.Drawing.Point(68, 12)
        Me.TPedidoVenta.MaxLength = 0
        Me.TPedidoVenta.Name = "TPedidoVenta"
        Me.TPedidoVenta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPedidoVenta.Size = New System.Drawing.Size(115, 20)
        Me.TPedidoVenta.TabIndex = 43
        '
        'L_L_3
        '
        Me.L_L_3.AutoSize = True
        Me.L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_L_3.Location = New System.Drawing.Point(4, 15)
        Me.L_L_3.Name = "L_L_3"
        Me.L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_3.Size = New System.Drawing.Size(59, 13)
        Me.L_L_3.TabIndex = 44
        Me.L_L_3.Text = "Expedición"
        '
        'FrMaquila
        '
        Me.FrMaquila.BackColor = System.Drawing.SystemColors.Control
        Me.FrMaquila.Controls.Add(Me.OMaq_2)
        Me.FrMaquila.Controls.Add(Me.OMaq_1)
        Me.FrMaquila.Controls.Add(Me.OMaq_0)
        Me.FrMaquila.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMaquila.Location = New System.Drawing.Point(446, 6)
        Me.FrMaquila.Name = "FrMaquila"
        Me.FrMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMaquila.Size = New System.Drawing.Size(98, 69)
        Me.FrMaquila.TabIndex = 47
        Me.FrMaquila.TabStop = False
        Me.FrMaquila.Text = "Maquila"
        '
        'OMaq_2
        '
        Me.OMaq_2.AutoSize = True
        Me.OMaq_2.BackColor = System.Drawing.SystemColors.Control
        Me.OMaq_2.Checked = True
        Me.OMaq_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMaq_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMaq_2.Location = New System.Drawing.Point(4, 48)
        Me.OMaq_2.Name = "OMaq_2"
        Me.OMaq_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMaq_2.Size = New System.Drawing.Size(55, 17)
        Me.OMaq_2.TabIndex = 40
        Me.OMaq_2.TabStop = True
        Me.OMaq_2.Text = "Todos"
        Me.OMaq_2.UseVisualStyleBackColor = False
        '
        'OMaq_1
        '
        Me.OMaq_1.AutoSize = True
        Me.OMaq_1.BackColor = System.Drawing.SystemColors.Control
        Me.OMaq_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMaq_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMaq_1.Location = New System.Drawing.Point(4, 32)
        Me.OMaq_1.Name = "OMaq_1"
        Me.OMaq_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMaq_1.Size = New System.Drawing.Size(65, 17)
        Me.OMaq_1.TabIndex = 39
        Me.OMaq_1.TabStop = True
        Me.OMaq_1.Text = "No maq."
        Me.OMaq_1.UseVisualStyleBackColor = False
        '
        'OMaq_0
        '
        Me.OMaq_0.AutoSize = True
        Me.OMaq_0.BackColor = System.Drawing.SystemColors.Control
        Me.OMaq_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMaq_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMaq_0.Location = New System.Drawing.Point(4, 16)
        Me.OMaq_0.Name = "OMaq_0"
        Me.OMaq_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMaq_0.Size = New System.Drawing.Size(72, 17)
        Me.OMaq_0.TabIndex = 38
        Me.OMaq_0.TabStop = True
        Me.OMaq_0.Text = "Sólo maq."
        Me.OMaq_0.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.TPeso_1)
        Me.Frame2.Controls.Add(Me.TPeso_0)
        Me.Frame2.Controls.Add(Me.LFecha_1)
        Me.Frame2.Controls.Add(Me.LFecha_0)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(350, 6)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(92, 69)
        Me.Frame2.TabIndex = 46
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Peso"
        '
        'TPeso_1
        '
        Me.TPeso_1.AcceptsReturn = True
        Me.TPeso_1.BackColor = System.Drawing.SystemColors.Window
        Me.TPeso_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPeso_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPeso_1.Location = New System.Drawing.Point(44, 37)
        Me.TPeso_1.MaxLength = 0
        Me.TPeso_1.Name = "TPeso_1"
        Me.TPeso_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPeso_1.Size = New System.Drawing.Size(41, 20)
        Me.TPeso_1.TabIndex = 31
        '
        'TPeso_0
        '
        Me.TPeso_0.AcceptsReturn = True
        Me.TPeso_0.BackColor = System.Drawing.SystemColors.Window
        Me.TPeso_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPeso_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPeso_0.Location = New System.Drawing.Point(44, 16)
        Me.TPeso_0.MaxLength = 0
        Me.TPeso_0.Name = "TPeso_0"
        Me.TPeso_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPeso_0.Size = New System.Drawing.Size(41, 20)
        Me.TPeso_0.TabIndex = 32
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(4, 40)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 34
        Me.LFecha_1.Text = "Hasta"
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(4, 20)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_0.TabIndex = 33
        Me.LFecha_0.Text = "Desde"
        '
        'FrVer
        '
        Me.FrVer.BackColor = System.Drawing.SystemColors.Control
        Me.FrVer.Controls.Add(Me.OVer_2)
        Me.FrVer.Controls.Add(Me.OVer_1)
        Me.FrVer.Controls.Add(Me.OVer_0)
        Me.FrVer.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrVer.Location = New System.Drawing.Point(439, 84)
        Me.FrVer.Name = "FrVer"
        Me.FrVer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrVer.Size = New System.Drawing.Size(105, 69)
        Me.FrVer.TabIndex = 45
        Me.FrVer.TabStop = False
        Me.FrVer.Text = "Ver en la lista:"
        '
        'OVer_2
        '
        Me.OVer_2.AutoSize = True
        Me.OVer_2.BackColor = System.Drawing.SystemColors.Control
        Me.OVer_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OVer_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OVer_2.Location = New System.Drawing.Point(4, 48)
        Me.OVer_2.Name = "OVer_2"
        Me.OVer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OVer_2.Size = New System.Drawing.Size(94, 17)
        Me.OVer_2.TabIndex = 21
        Me.OVer_2.TabStop = True
        Me.OVer_2.Text = "No comprados"
        Me.OVer_2.UseVisualStyleBackColor = False
        '
        'OVer_1
        '
        Me.OVer_1.AutoSize = True
        Me.OVer_1.BackColor = System.Drawing.SystemColors.Control
        Me.OVer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OVer_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OVer_1.Location = New System.Drawing.Point(4, 32)
        Me.OVer_1.Name = "OVer_1"
        Me.OVer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OVer_1.Size = New System.Drawing.Size(78, 17)
        Me.OVer_1.TabIndex = 20
        Me.OVer_1.TabStop = True
        Me.OVer_1.Text = "Comprados"
        Me.OVer_1.UseVisualStyleBackColor = False
        '
        'OVer_0
        '
        Me.OVer_0.AutoSize = True
        Me.OVer_0.BackColor = System.Drawing.SystemColors.Control
        Me.OVer_0.Checked = True
        Me.OVer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OVer_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OVer_0.Location = New System.Drawing.Point(4, 16)
        Me.OVer_0.Name = "OVer_0"
        Me.OVer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OVer_0.Size = New System.Drawing.Size(55, 17)
        Me.OVer_0.TabIndex = 19
        Me.OVer_0.TabStop = True
        Me.OVer_0.Text = "Todos"
        Me.OVer_0.UseVisualStyleBackColor = False
        '
        'FrSeleccion
        '
        Me.FrSeleccion.BackColor = System.Drawing.SystemColors.Control
        Me.FrSeleccion.Controls.Add(Me.TTipoMat)
        Me.FrSeleccion.Controls.Add(Me.BTipoMat)
        Me.FrSeleccion.Controls.Add(Me.Label12)
        Me.FrSeleccion.Controls.Add(Me.BArticulo)
        Me.FrSeleccion.Controls.Add(Me.TCodArticulo)
        Me.FrSeleccion.Controls.Add(Me.TPartida)
        Me.FrSeleccion.Controls.Add(Me.BPartida)
        Me.FrSeleccion.Controls.Add(Me.TCodTercero)
        Me.FrSeleccion.Controls.Add(Me.BTercero)
        Me.FrSeleccion.Controls.Add(Me.L_L_1)
        Me.FrSeleccion.Controls.Add(Me.L_L_0)
        Me.FrSeleccion.Controls.Add(Me.L_L_2)
        Me.FrSeleccion.Controls.Add(Me.LTercero)
        Me.FrSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrSeleccion.Location = New System.Drawing.Point(6, 6)
        Me.FrSeleccion.Name = "FrSeleccion"
        Me.FrSeleccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSeleccion.Size = New System.Drawing.Size(189, 127)
        Me.FrSeleccion.TabIndex = 43
        Me.FrSeleccion.TabStop = False
        '
        'TTipoMat
        '
        Me.TTipoMat.AcceptsReturn = True
        Me.TTipoMat.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoMat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoMat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoMat.Location = New System.Drawing.Point(68, 13)
        Me.TTipoMat.MaxLength = 0
        Me.TTipoMat.Name = "TTipoMat"
        Me.TTipoMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoMat.Size = New System.Drawing.Size(76, 20)
        Me.TTipoMat.TabIndex = 23
        '
        'BTipoMat
        '
        Me.BTipoMat.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoMat.Location = New System.Drawing.Point(150, 13)
        Me.BTipoMat.Name = "BTipoMat"
        Me.BTipoMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoMat.Size = New System.Drawing.Size(33, 21)
        Me.BTipoMat.TabIndex = 22
        Me.BTipoMat.Text = "..."
        Me.BTipoMat.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(4, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Tipo mat."
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(150, 103)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 10
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TCodArticulo
        '
        Me.TCodArticulo.AcceptsReturn = True
        Me.TCodArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TCodArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodArticulo.Location = New System.Drawing.Point(68, 104)
        Me.TCodArticulo.MaxLength = 0
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodArticulo.Size = New System.Drawing.Size(76, 20)
        Me.TCodArticulo.TabIndex = 9
        '
        'TPartida
        '
        Me.TPartida.AcceptsReturn = True
        Me.TPartida.BackColor = System.Drawing.SystemColors.Window
        Me.TPartida.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPartida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPartida.Location = New System.Drawing.Point(68, 81)
        Me.TPartida.MaxLength = 0
        Me.TPartida.Name = "TPartida"
        Me.TPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPartida.Size = New System.Drawing.Size(76, 20)
        Me.TPartida.TabIndex = 6
        '
        'BPartida
        '
        Me.BPartida.BackColor = System.Drawing.SystemColors.Control
        Me.BPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPartida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPartida.Location = New System.Drawing.Point(150, 81)
        Me.BPartida.Name = "BPartida"
        Me.BPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPartida.Size = New System.Drawing.Size(33, 21)
        Me.BPartida.TabIndex = 7
        Me.BPartida.Text = "..."
        Me.BPartida.UseVisualStyleBackColor = False
        '
        'TCodTercero
        '
        Me.TCodTercero.AcceptsReturn = True
        Me.TCodTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TCodTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodTercero.Location = New System.Drawing.Point(68, 36)
        Me.TCodTercero.MaxLength = 0
        Me.TCodTercero.Name = "TCodTercero"
        Me.TCodTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodTercero.Size = New System.Drawing.Size(76, 20)
        Me.TCodTercero.TabIndex = 2
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(150, 36)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 3
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'L_L_1
        '
        Me.L_L_1.AutoSize = True
        Me.L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_L_1.Location = New System.Drawing.Point(4, 107)
        Me.L_L_1.Name = "L_L_1"
        Me.L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_1.Size = New System.Drawing.Size(44, 13)
        Me.L_L_1.TabIndex = 8
        Me.L_L_1.Text = "Artículo"
        '
        'L_L_0
        '
        Me.L_L_0.AutoSize = True
        Me.L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_L_0.Location = New System.Drawing.Point(4, 85)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(40, 13)
        Me.L_L_0.TabIndex = 5
        Me.L_L_0.Text = "Partida"
        '
        'L_L_2
        '
        Me.L_L_2.AutoSize = True
        Me.L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_L_2.Location = New System.Drawing.Point(4, 40)
        Me.L_L_2.Name = "L_L_2"
        Me.L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_2.Size = New System.Drawing.Size(56, 13)
        Me.L_L_2.TabIndex = 1
        Me.L_L_2.Text = "Proveedor"
        '
        'LTercero
        '
        Me.LTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTercero.Location = New System.Drawing.Point(4, 60)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(181, 17)
        Me.LTercero.TabIndex = 4
        '
        'FrFechas_0
        '
        Me.FrFechas_0.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechas_0.Controls.Add(Me.TFecha_1)
        Me.FrFechas_0.Controls.Add(Me.TFecha_0)
        Me.FrFechas_0.Controls.Add(Me.BFecha_1)
        Me.FrFechas_0.Controls.Add(Me.BFecha_0)
        Me.FrFechas_0.Controls.Add(Me.LFecha_3)
        Me.FrFechas_0.Controls.Add(Me.LFecha_2)
        Me.FrFechas_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechas_0.Location = New System.Drawing.Point(198, 6)
        Me.FrFechas_0.Name = "FrFechas_0"
        Me.FrFechas_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechas_0.Size = New System.Drawing.Size(149, 69)
        Me.FrFechas_0.TabIndex = 44
        Me.FrFechas_0.TabStop = False
        Me.FrFechas_0.Text = "Fecha matanza"
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(43, 40)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(75, 20)
        Me.TFecha_1.TabIndex = 16
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(43, 19)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(75, 20)
        Me.TFecha_0.TabIndex = 13
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(120, 40)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(25, 21)
        Me.BFecha_1.TabIndex = 17
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(120, 19)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(25, 21)
        Me.BFecha_0.TabIndex = 14
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(3, 23)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_3.TabIndex = 12
        Me.LFecha_3.Text = "Desde"
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(4, 44)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_2.TabIndex = 15
        Me.LFecha_2.Text = "Hasta"
        '
        'PanelInfCab
        '
        Me.PanelInfCab.Controls.Add(Me.Label9)
        Me.PanelInfCab.Controls.Add(Me.CoLista)
        Me.PanelInfCab.Controls.Add(Me.LNRegistros)
        Me.PanelInfCab.Controls.Add(Me.LListado)
        Me.PanelInfCab.Controls.Add(Me.Label24)
        Me.PanelInfCab.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInfCab.Location = New System.Drawing.Point(0, 541)
        Me.PanelInfCab.Name = "PanelInfCab"
        Me.PanelInfCab.Size = New System.Drawing.Size(792, 25)
        Me.PanelInfCab.TabIndex = 55
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(546, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(240, 20)
        Me.Label9.TabIndex = 101
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CoLista
        '
        Me.CoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLista.FormattingEnabled = True
        Me.CoLista.Location = New System.Drawing.Point(247, 2)
        Me.CoLista.Name = "CoLista"
        Me.CoLista.Size = New System.Drawing.Size(193, 21)
        Me.CoLista.TabIndex = 110
        '
        'LNRegistros
        '
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(29, 2)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(88, 20)
        Me.LNRegistros.TabIndex = 102
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LListado
        '
        Me.LListado.AutoSize = True
        Me.LListado.BackColor = System.Drawing.SystemColors.Control
        Me.LListado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LListado.Location = New System.Drawing.Point(200, 5)
        Me.LListado.Name = "LListado"
        Me.LListado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListado.Size = New System.Drawing.Size(41, 13)
        Me.LListado.TabIndex = 106
        Me.LListado.Text = "Listado"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(117, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 109
        Me.Label24.Text = "registros"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 239)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(792, 302)
        Me.GridControl1.TabIndex = 56
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'GenerarRegistrosAlmacenMenuItem
        '
        Me.GenerarRegistrosAlmacenMenuItem.Name = "GenerarRegistrosAlmacenMenuItem"
        Me.GenerarRegistrosAlmacenMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.GenerarRegistrosAlmacenMenuItem.Text = "Generar registros de almacén"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(274, 6)
        '
        'FMatanzaPorcino
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.PanelInfCab)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictTop)
        Me.Controls.Add(Me.MainMenu1)
        Me.Name = "FMatanzaPorcino"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Matanza"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.PictTop.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrPartida.ResumeLayout(False)
        Me.FrPartida.PerformLayout()
        Me.FrExpe.ResumeLayout(False)
        Me.FrExpe.PerformLayout()
        Me.FrMaquila.ResumeLayout(False)
        Me.FrMaquila.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.FrVer.ResumeLayout(False)
        Me.FrVer.PerformLayout()
        Me.FrSeleccion.ResumeLayout(False)
        Me.FrSeleccion.PerformLayout()
        Me.FrFechas_0.ResumeLayout(False)
        Me.FrFechas_0.PerformLayout()
        CType(Me.PanelInfCab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfCab.ResumeLayout(False)
        Me.PanelInfCab.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
