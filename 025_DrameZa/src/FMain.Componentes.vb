Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MeInforme = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeNuevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeAbrir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeCerrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeBarra0 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeBorrarInforme = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeInformeProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeVista = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarPDFMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnviarPorEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeImportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarXMLMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeExportar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarXmlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarXMLActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarXMLTodosLosInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeClonar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeCambiarCodigo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeBarra2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeImpresora = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimirBuffer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeInformeBarra3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeInformeSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEdicion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEdCopiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEdPegar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEdBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeEdEstilos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEdEstilosInf = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeDatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeDatosOrigen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeDatosTablas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSecciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeccNueva = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeccSeleccionar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeccBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeSeccActual = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeccPropiedades = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeccBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeObj = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeObjNuevos = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me._MeObjNuevo_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeObjLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeObjSeleccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeObjPropiedades = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelCambiarOrdenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarColorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarColorRellenoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeDesplazar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarraObj = New System.Windows.Forms.ToolStripSeparator()
        Me.MeObjBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeAyudas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeAyuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.DesactivarInfoControlesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.UtilidadesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprobarEstructuraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeAcercaDe = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.BInformeExcel = New System.Windows.Forms.Button()
        Me.BSeccionNueva = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BSeccionAbrir = New System.Windows.Forms.Button()
        Me.BDibujarTodo = New System.Windows.Forms.Button()
        Me.BSeccionPropiedades = New System.Windows.Forms.Button()
        Me.BDibujarActual = New System.Windows.Forms.Button()
        Me.BSeccionFlechaDer = New System.Windows.Forms.Button()
        Me.TSeccion = New System.Windows.Forms.TextBox()
        Me.BSeccionFlechaIzq = New System.Windows.Forms.Button()
        Me.Shape1 = New System.Windows.Forms.Label()
        Me.BInformeAbrir = New System.Windows.Forms.Button()
        Me.BInformeNuevo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BInformeVariables = New System.Windows.Forms.Button()
        Me.BInformePropiedades = New System.Windows.Forms.Button()
        Me.BInformeImprimir = New System.Windows.Forms.Button()
        Me.BInformeTablas = New System.Windows.Forms.Button()
        Me.BInformeVistaPrevia = New System.Windows.Forms.Button()
        Me.ShInforme = New System.Windows.Forms.Label()
        Me.BPegar = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusInforme = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusSeccion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusNombreSeccion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusObjeto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusCoordenadasObjeto = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusX = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusY = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PanelIzq = New System.Windows.Forms.Panel()
        Me.ChVerOrden = New System.Windows.Forms.CheckBox()
        Me.LVer = New DevExpress.XtraEditors.LabelControl()
        Me.BObjGrafico = New System.Windows.Forms.Button()
        Me.BObjCodBarras = New System.Windows.Forms.Button()
        Me.BObjSaltoPagina = New System.Windows.Forms.Button()
        Me.BObjVariables = New System.Windows.Forms.Button()
        Me.ChVerFormatos = New System.Windows.Forms.CheckBox()
        Me.BObjSql = New System.Windows.Forms.Button()
        Me.BObjPagina = New System.Windows.Forms.Button()
        Me.BObjCampo = New System.Windows.Forms.Button()
        Me.BObjTexto = New System.Windows.Forms.Button()
        Me.BObjFecha = New System.Windows.Forms.Button()
        Me.BObjImagen = New System.Windows.Forms.Button()
        Me.BObjMarco = New System.Windows.Forms.Button()
        Me.BObjLinea = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HS1 = New System.Windows.Forms.HScrollBar()
        Me.VS1 = New System.Windows.Forms.VScrollBar()
        Me.PP1 = New System.Windows.Forms.PictureBox()
        Me.PictX = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitC = New DevExpress.XtraEditors.SplitContainerControl()
        Me.PictY = New System.Windows.Forms.PictureBox()
        Me.GrValor = New DevExpress.XtraEditors.GroupControl()
        Me.TValor = New DevExpress.XtraEditors.MemoEdit()
        Me.GrCondiciones = New DevExpress.XtraEditors.GroupControl()
        Me.ChOmitirCero = New DevExpress.XtraEditors.CheckEdit()
        Me.ChUltimaLinea = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPrimeraTrasSaltoLinea = New DevExpress.XtraEditors.CheckEdit()
        Me.ChPrimeraLinea = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDespuesSubseccion = New DevExpress.XtraEditors.CheckEdit()
        Me.TCopia = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TCondicion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.GrFormato = New DevExpress.XtraEditors.GroupControl()
        Me.LRelleno = New DevExpress.XtraEditors.LabelControl()
        Me.TEstilo = New DevExpress.XtraEditors.TextEdit()
        Me.TFormato = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TGrosor = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LColor_1 = New System.Windows.Forms.Label()
        Me.LColor_0 = New System.Windows.Forms.Label()
        Me.LColor = New DevExpress.XtraEditors.LabelControl()
        Me.GrAlineacion = New DevExpress.XtraEditors.GroupControl()
        Me.LAlineacion = New DevExpress.XtraEditors.LabelControl()
        Me.RaAlineacionJustificada = New System.Windows.Forms.RadioButton()
        Me.RaAlineacionDerecha = New System.Windows.Forms.RadioButton()
        Me.RaAlineacionCentrada = New System.Windows.Forms.RadioButton()
        Me.RaAlineacionIzquierda = New System.Windows.Forms.RadioButton()
        Me.GrPosicion = New DevExpress.XtraEditors.GroupControl()
        Me.TYmax = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.ChNoIncrementarY = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMultilinea = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.ChAjustar = New DevExpress.XtraEditors.CheckEdit()
        Me.TGiro = New DevExpress.XtraEditors.TextEdit()
        Me.LGiro = New DevExpress.XtraEditors.LabelControl()
        Me.TLongitud = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TIncrementoY = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TY2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TX2 = New DevExpress.XtraEditors.TextEdit()
        Me.LX2 = New DevExpress.XtraEditors.LabelControl()
        Me.TY1 = New DevExpress.XtraEditors.TextEdit()
        Me.LY1 = New DevExpress.XtraEditors.LabelControl()
        Me.TX1 = New DevExpress.XtraEditors.TextEdit()
        Me.LX1 = New DevExpress.XtraEditors.LabelControl()
        Me.GrTipoObjeto = New DevExpress.XtraEditors.GroupControl()
        Me.TOrden = New DevExpress.XtraEditors.TextEdit()
        Me.LOrden = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoObjeto = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTopPropiedades = New DevExpress.XtraEditors.PanelControl()
        Me.BPropiedadesGuardar = New DevExpress.XtraEditors.SimpleButton()
        Me.GrOtrosDatos = New DevExpress.XtraEditors.GroupControl()
        Me.TVariable = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.CrearVistaAOtraBaseDeDatosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.PanelIzq.SuspendLayout()
        CType(Me.PP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.SuspendLayout()
        CType(Me.PictY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrValor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrValor.SuspendLayout()
        CType(Me.TValor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrCondiciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrCondiciones.SuspendLayout()
        CType(Me.ChOmitirCero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChUltimaLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPrimeraTrasSaltoLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChPrimeraLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDespuesSubseccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCopia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCondicion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrFormato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFormato.SuspendLayout()
        CType(Me.TEstilo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFormato.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TGrosor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrAlineacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrAlineacion.SuspendLayout()
        CType(Me.GrPosicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrPosicion.SuspendLayout()
        CType(Me.TYmax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChNoIncrementarY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMultilinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChAjustar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TGiro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLongitud.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TIncrementoY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TY2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TX2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TY1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TX1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrTipoObjeto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTipoObjeto.SuspendLayout()
        CType(Me.TOrden.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopPropiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopPropiedades.SuspendLayout()
        CType(Me.GrOtrosDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrOtrosDatos.SuspendLayout()
        CType(Me.TVariable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeInforme, Me.MeEdicion, Me.MeDatos, Me.MeSecciones, Me.MeObj, Me.MeAyudas})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1028, 24)
        Me.MainMenu1.TabIndex = 4
        '
        'MeInforme
        '
        Me.MeInforme.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeInformeNuevo, Me.MeInformeAbrir, Me.MeInformeCerrar, Me.MeInformeBarra0, Me.MeBorrarInforme, Me.MeInformeBarra1, Me.MeInformeProp, Me.MeInformeVista, Me.MeImprimir, Me.GenerarPDFMenuItem, Me.EnviarPorEmailMenuItem, Me.ToolStripSeparator1, Me.MeImportar, Me.ImportarXMLMenuItem, Me.ToolStripSeparator2, Me.MeExportar, Me.ExportarXmlMenuItem, Me.ToolStripSeparator3, Me.MeClonar, Me.MeCambiarCodigo, Me.MeInformeBarra2, Me.MeImpresora, Me.MeInformeConfig, Me.MeImprimirBuffer, Me.MeInformeBarra3, Me.MeInformeSalir})
        Me.MeInforme.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeInforme.Name = "MeInforme"
        Me.MeInforme.Size = New System.Drawing.Size(61, 20)
        Me.MeInforme.Text = "&Informe"
        '
        'MeInformeNuevo
        '
        Me.MeInformeNuevo.Enabled = False
        Me.MeInformeNuevo.Image = CType(resources.GetObject("MeInformeNuevo.Image"), System.Drawing.Image)
        Me.MeInformeNuevo.Name = "MeInformeNuevo"
        Me.MeInformeNuevo.Size = New System.Drawing.Size(212, 22)
        Me.MeInformeNuevo.Text = "Nuevo"
        '
        'MeInformeAbrir
        '
        Me.MeInformeAbrir.Enabled = False
        Me.MeInformeAbrir.Image = CType(resources.GetObject("MeInformeAbrir.Image"), System.Drawing.Image)
        Me.MeInformeAbrir.Name = "MeInformeAbrir"
        Me.MeInformeAbrir.Size = New System.Drawing.Size(212, 22)
        Me.MeInformeAbrir.Text = "Abrir"
        '
        'MeInformeCerrar
        '
        Me.MeInformeCerrar.Enabled = False
        Me.MeInformeCerrar.Name = "MeInformeCerrar"
        Me.MeInformeCerrar.Size = New System.Drawing.Size(212, 22)
        Me.MeInformeCerrar.Text = "Cerrar"
        '
        'MeInformeBarra0
        '
        Me.MeInformeBarra0.Name = "MeInformeBarra0"
        Me.MeInformeBarra0.Size = New System.Drawing.Size(209, 6)
        '
        'MeBorrarInforme
        '
        Me.MeBorrarInforme.Enabled = False
        Me.MeBorrarInforme.Image = CType(resources.GetObject("MeBorrarInforme.Image"), System.Drawing.Image)
        Me.MeBorrarInforme.Name = "MeBorrarInforme"
        Me.MeBorrarInforme.Size = New System.Drawing.Size(212, 22)
        Me.MeBorrarInforme.Text = "Borrar informe actual"
        '
        'MeInformeBarra1
        '
        Me.MeInformeBarra1.Name = "MeInformeBarra1"
        Me.MeInformeBarra1.Size = New System.Drawing.Size(209, 6)
        '
        'MeInformeProp
        '
        Me.MeInformeProp.Enabled = False
        Me.MeInformeProp.Image = CType(resources.GetObject("MeInformeProp.Image"), System.Drawing.Image)
        Me.MeInformeProp.Name = "MeInformeProp"
        Me.MeInformeProp.Size = New System.Drawing.Size(212, 22)
        Me.MeInformeProp.Text = "Propiedades"
        '
        'MeInformeVista
        '
        Me.MeInformeVista.Enabled = False
        Me.MeInformeVista.Image = CType(resources.GetObject("MeInformeVista.Image"), System.Drawing.Image)
        Me.MeInformeVista.Name = "MeInformeVista"
        Me.MeInformeVista.Size = New System.Drawing.Size(212, 22)
        Me.MeInformeVista.Text = "Vista preliminar"
        '
        'MeImprimir
        '
        Me.MeImprimir.Enabled = False
        Me.MeImprimir.Image = CType(resources.GetObject("MeImprimir.Image"), System.Drawing.Image)
        Me.MeImprimir.Name = "MeImprimir"
        Me.MeImprimir.Size = New System.Drawing.Size(212, 22)
        Me.MeImprimir.Text = "Imprimir"
        '
        'GenerarPDFMenuItem
        '
        Me.GenerarPDFMenuItem.Enabled = False
        Me.GenerarPDFMenuItem.Name = "GenerarPDFMenuItem"
        Me.GenerarPDFMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.GenerarPDFMenuItem.Text = "Generar PDF"
        '
        'EnviarPorEmailMenuItem
        '
        Me.EnviarPorEmailMenuItem.Enabled = False
        Me.EnviarPorEmailMenuItem.Name = "EnviarPorEmailMenuItem"
        Me.EnviarPorEmailMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.EnviarPorEmailMenuItem.Text = "Enviar PDF por email"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(209, 6)
        '
        'MeImportar
        '
        Me.MeImportar.Enabled = False
        Me.MeImportar.Name = "MeImportar"
        Me.MeImportar.Size = New System.Drawing.Size(212, 22)
        Me.MeImportar.Text = "Importar de otra conexión"
        '
        'ImportarXMLMenuItem
        '
        Me.ImportarXMLMenuItem.Enabled = False
        Me.ImportarXMLMenuItem.Name = "ImportarXMLMenuItem"
        Me.ImportarXMLMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ImportarXMLMenuItem.Text = "Importar de archivo XML"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(209, 6)
        '
        'MeExportar
        '
        Me.MeExportar.Enabled = False
        Me.MeExportar.Name = "MeExportar"
        Me.MeExportar.Size = New System.Drawing.Size(212, 22)
        Me.MeExportar.Text = "Exportar a otra conexión"
        '
        'ExportarXmlMenuItem
        '
        Me.ExportarXmlMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarXMLActualMenuItem, Me.ExportarXMLTodosLosInformesMenuItem})
        Me.ExportarXmlMenuItem.Enabled = False
        Me.ExportarXmlMenuItem.Name = "ExportarXmlMenuItem"
        Me.ExportarXmlMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ExportarXmlMenuItem.Text = "Exportar a archivo XML"
        '
        'ExportarXMLActualMenuItem
        '
        Me.ExportarXMLActualMenuItem.Enabled = False
        Me.ExportarXMLActualMenuItem.Name = "ExportarXMLActualMenuItem"
        Me.ExportarXMLActualMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ExportarXMLActualMenuItem.Text = "Informe actual"
        '
        'ExportarXMLTodosLosInformesMenuItem
        '
        Me.ExportarXMLTodosLosInformesMenuItem.Enabled = False
        Me.ExportarXMLTodosLosInformesMenuItem.Name = "ExportarXMLTodosLosInformesMenuItem"
        Me.ExportarXMLTodosLosInformesMenuItem.Size = New System.Drawing.Size(274, 22)
        Me.ExportarXMLTodosLosInformesMenuItem.Text = "Todos los informes a un archivo único"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(209, 6)
        '
        'MeClonar
        '
        Me.MeClonar.Enabled = False
        Me.MeClonar.Name = "MeClonar"
        Me.MeClonar.Size = New System.Drawing.Size(212, 22)
        Me.MeClonar.Text = "Clonar"
        '
        'MeCambiarCodigo
        '
        Me.MeCambiarCodigo.Enabled = False
        Me.MeCambiarCodigo.Name = "MeCambiarCodigo"
        Me.MeCambiarCodigo.Size = New System.Drawing.Size(212, 22)
        Me.MeCambiarCodigo.Text = "Cambiar código"
        '
        'MeInformeBarra2
        '
        Me.MeInformeBarra2.Name = "MeInformeBarra2"
        Me.MeInformeBarra2.Size = New System.Drawing.Size(209, 6)
        '
        'MeImpresora
        '
        Me.MeImpresora.Name = "MeImpresora"
        Me.MeImpresora.Size = New System.Drawing.Size(212, 22)
        Me.MeImpresora.Text = "Impresora"
        '
        'MeInformeConfig
        '
        Me.MeInformeConfig.Name = "MeInformeConfig"
        Me.MeInformeConfig.Size = New System.Drawing.Size(212, 22)
        Me.MeInformeConfig.Text = "Configuración"
        '
        'MeImprimirBuffer
        '
        Me.MeImprimirBuffer.Name = "MeImprimirBuffer"
        Me.MeImprimirBuffer.Size = New System.Drawing.Size(212, 22)
        Me.MeImprimirBuffer.Text = "Imprimir buffer"
        '
        'MeInformeBarra3
        '
        Me.MeInformeBarra3.Name = "MeInformeBarra3"
        Me.MeInformeBarra3.Size = New System.Drawing.Size(209, 6)
        '
        'MeInformeSalir
        '
        Me.MeInformeSalir.Name = "MeInformeSalir"
        Me.MeInformeSalir.Size = New System.Drawing.Size(212, 22)
        Me.MeInformeSalir.Text = "Salir"
        '
        'MeEdicion
        '
        Me.MeEdicion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeEdCopiar, Me.MeEdPegar, Me.MeEdBarra1, Me.MeEdEstilos, Me.MeEdEstilosInf})
        Me.MeEdicion.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeEdicion.Name = "MeEdicion"
        Me.MeEdicion.Size = New System.Drawing.Size(58, 20)
        Me.MeEdicion.Text = "Edición"
        '
        'MeEdCopiar
        '
        Me.MeEdCopiar.Image = CType(resources.GetObject("MeEdCopiar.Image"), System.Drawing.Image)
        Me.MeEdCopiar.Name = "MeEdCopiar"
        Me.MeEdCopiar.Size = New System.Drawing.Size(206, 22)
        Me.MeEdCopiar.Text = "Copiar"
        '
        'MeEdPegar
        '
        Me.MeEdPegar.Image = CType(resources.GetObject("MeEdPegar.Image"), System.Drawing.Image)
        Me.MeEdPegar.Name = "MeEdPegar"
        Me.MeEdPegar.Size = New System.Drawing.Size(206, 22)
        Me.MeEdPegar.Text = "Pegar"
        '
        'MeEdBarra1
        '
        Me.MeEdBarra1.Name = "MeEdBarra1"
        Me.MeEdBarra1.Size = New System.Drawing.Size(203, 6)
        '
        'MeEdEstilos
        '
        Me.MeEdEstilos.Enabled = False
        Me.MeEdEstilos.Name = "MeEdEstilos"
        Me.MeEdEstilos.Size = New System.Drawing.Size(206, 22)
        Me.MeEdEstilos.Text = "Estilos generales"
        '
        'MeEdEstilosInf
        '
        Me.MeEdEstilosInf.Enabled = False
        Me.MeEdEstilosInf.Name = "MeEdEstilosInf"
        Me.MeEdEstilosInf.Size = New System.Drawing.Size(206, 22)
        Me.MeEdEstilosInf.Text = "Estilos del informe actual"
        '
        'MeDatos
        '
        Me.MeDatos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeDatosOrigen, Me.MeDatosTablas})
        Me.MeDatos.Enabled = False
        Me.MeDatos.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeDatos.Name = "MeDatos"
        Me.MeDatos.Size = New System.Drawing.Size(49, 20)
        Me.MeDatos.Text = "Datos"
        '
        'MeDatosOrigen
        '
        Me.MeDatosOrigen.Name = "MeDatosOrigen"
        Me.MeDatosOrigen.Size = New System.Drawing.Size(170, 22)
        Me.MeDatosOrigen.Text = "Origen de datos"
        '
        'MeDatosTablas
        '
        Me.MeDatosTablas.Image = CType(resources.GetObject("MeDatosTablas.Image"), System.Drawing.Image)
        Me.MeDatosTablas.Name = "MeDatosTablas"
        Me.MeDatosTablas.Size = New System.Drawing.Size(170, 22)
        Me.MeDatosTablas.Text = "Tablas del informe"
        '
        'MeSecciones
        '
        Me.MeSecciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeSeccNueva, Me.MeSeccSeleccionar, Me.MeSeccBarra1, Me.MeSeccActual})
        Me.MeSecciones.Enabled = False
        Me.MeSecciones.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeSecciones.Name = "MeSecciones"
        Me.MeSecciones.Size = New System.Drawing.Size(71, 20)
        Me.MeSecciones.Text = "Secciones"
        '
        'MeSeccNueva
        '
        Me.MeSeccNueva.Name = "MeSeccNueva"
        Me.MeSeccNueva.Size = New System.Drawing.Size(177, 22)
        Me.MeSeccNueva.Text = "Nueva sección"
        '
        'MeSeccSeleccionar
        '
        Me.MeSeccSeleccionar.Name = "MeSeccSeleccionar"
        Me.MeSeccSeleccionar.Size = New System.Drawing.Size(177, 22)
        Me.MeSeccSeleccionar.Text = "Seleccionar sección"
        '
        'MeSeccBarra1
        '
        Me.MeSeccBarra1.Name = "MeSeccBarra1"
        Me.MeSeccBarra1.Size = New System.Drawing.Size(174, 6)
        '
        'MeSeccActual
        '
        Me.MeSeccActual.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeSeccPropiedades, Me.MeSeccBorrar})
        Me.MeSeccActual.Name = "MeSeccActual"
        Me.MeSeccActual.Size = New System.Drawing.Size(177, 22)
        Me.MeSeccActual.Text = "Sección actual"
        '
        'MeSeccPropiedades
        '
        Me.MeSeccPropiedades.Name = "MeSeccPropiedades"
        Me.MeSeccPropiedades.Size = New System.Drawing.Size(139, 22)
        Me.MeSeccPropiedades.Text = "Propiedades"
        '
        'MeSeccBorrar
        '
        Me.MeSeccBorrar.Name = "MeSeccBorrar"
        Me.MeSeccBorrar.Size = New System.Drawing.Size(139, 22)
        Me.MeSeccBorrar.Text = "Borrar"
        '
        'MeObj
        '
        Me.MeObj.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeObjNuevos, Me.MeObjLista, Me.MeObjSeleccion})
        Me.MeObj.Enabled = False
        Me.MeObj.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeObj.Name = "MeObj"
        Me.MeObj.Size = New System.Drawing.Size(60, 20)
        Me.MeObj.Text = "Objetos"
        '
        'MeObjNuevos
        '
        Me.MeObjNuevos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._MeObjNuevo_0, Me._MeObjNuevo_1, Me._MeObjNuevo_2, Me._MeObjNuevo_3, Me._MeObjNuevo_4, Me._MeObjNuevo_5, Me._MeObjNuevo_6, Me._MeObjNuevo_7})
        Me.MeObjNuevos.Name = "MeObjNuevos"
        Me.MeObjNuevos.Size = New System.Drawing.Size(156, 22)
        Me.MeObjNuevos.Text = "Nuevo objeto"
        '
        '_MeObjNuevo_0
        '
        Me._MeObjNuevo_0.Image = CType(resources.GetObject("_MeObjNuevo_0.Image"), System.Drawing.Image)
        Me._MeObjNuevo_0.Name = "_MeObjNuevo_0"
        Me._MeObjNuevo_0.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_0.Text = "Línea"
        '
        '_MeObjNuevo_1
        '
        Me._MeObjNuevo_1.Image = CType(resources.GetObject("_MeObjNuevo_1.Image"), System.Drawing.Image)
        Me._MeObjNuevo_1.Name = "_MeObjNuevo_1"
        Me._MeObjNuevo_1.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_1.Text = "Marco"
        '
        '_MeObjNuevo_2
        '
        Me._MeObjNuevo_2.Image = CType(resources.GetObject("_MeObjNuevo_2.Image"), System.Drawing.Image)
        Me._MeObjNuevo_2.Name = "_MeObjNuevo_2"
        Me._MeObjNuevo_2.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_2.Text = "Imagen"
        '
        '_MeObjNuevo_3
        '
        Me._MeObjNuevo_3.Image = CType(resources.GetObject("_MeObjNuevo_3.Image"), System.Drawing.Image)
        Me._MeObjNuevo_3.Name = "_MeObjNuevo_3"
        Me._MeObjNuevo_3.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_3.Text = "Fecha"
        '
        '_MeObjNuevo_4
        '
        Me._MeObjNuevo_4.Image = CType(resources.GetObject("_MeObjNuevo_4.Image"), System.Drawing.Image)
        Me._MeObjNuevo_4.Name = "_MeObjNuevo_4"
        Me._MeObjNuevo_4.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_4.Text = "Texto"
        '
        '_MeObjNuevo_5
        '
        Me._MeObjNuevo_5.Image = CType(resources.GetObject("_MeObjNuevo_5.Image"), System.Drawing.Image)
        Me._MeObjNuevo_5.Name = "_MeObjNuevo_5"
        Me._MeObjNuevo_5.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_5.Text = "Campo"
        '
        '_MeObjNuevo_6
        '
        Me._MeObjNuevo_6.Image = CType(resources.GetObject("_MeObjNuevo_6.Image"), System.Drawing.Image)
        Me._MeObjNuevo_6.Name = "_MeObjNuevo_6"
        Me._MeObjNuevo_6.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_6.Text = "Instruccion Sql"
        '
        '_MeObjNuevo_7
        '
        Me._MeObjNuevo_7.Image = CType(resources.GetObject("_MeObjNuevo_7.Image"), System.Drawing.Image)
        Me._MeObjNuevo_7.Name = "_MeObjNuevo_7"
        Me._MeObjNuevo_7.Size = New System.Drawing.Size(152, 22)
        Me._MeObjNuevo_7.Text = "Página"
        '
        'MeObjLista
        '
        Me.MeObjLista.Name = "MeObjLista"
        Me.MeObjLista.Size = New System.Drawing.Size(156, 22)
        Me.MeObjLista.Text = "Lista de objetos"
        '
        'MeObjSeleccion
        '
        Me.MeObjSeleccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeObjPropiedades, Me.ToolStripSeparator4, Me.SelCambiarOrdenMenuItem, Me.SelCambiarColorMenuItem, Me.SelCambiarColorRellenoMenuItem, Me.MeDesplazar, Me.MeBarraObj, Me.MeObjBorrar})
        Me.MeObjSeleccion.Name = "MeObjSeleccion"
        Me.MeObjSeleccion.Size = New System.Drawing.Size(156, 22)
        Me.MeObjSeleccion.Text = "Selección"
        '
        'MeObjPropiedades
        '
        Me.MeObjPropiedades.Name = "MeObjPropiedades"
        Me.MeObjPropiedades.Size = New System.Drawing.Size(204, 22)
        Me.MeObjPropiedades.Text = "Propiedades"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(201, 6)
        '
        'SelCambiarOrdenMenuItem
        '
        Me.SelCambiarOrdenMenuItem.Name = "SelCambiarOrdenMenuItem"
        Me.SelCambiarOrdenMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SelCambiarOrdenMenuItem.Text = "Cambiar orden"
        '
        'SelCambiarColorMenuItem
        '
        Me.SelCambiarColorMenuItem.Name = "SelCambiarColorMenuItem"
        Me.SelCambiarColorMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SelCambiarColorMenuItem.Text = "Cambiar color"
        '
        'SelCambiarColorRellenoMenuItem
        '
        Me.SelCambiarColorRellenoMenuItem.Name = "SelCambiarColorRellenoMenuItem"
        Me.SelCambiarColorRellenoMenuItem.Size = New System.Drawing.Size(204, 22)
        Me.SelCambiarColorRellenoMenuItem.Text = "Cambiar color de relleno"
        '
        'MeDesplazar
        '
        Me.MeDesplazar.Name = "MeDesplazar"
        Me.MeDesplazar.Size = New System.Drawing.Size(204, 22)
        Me.MeDesplazar.Text = "Desplazar"
        '
        'MeBarraObj
        '
        Me.MeBarraObj.Name = "MeBarraObj"
        Me.MeBarraObj.Size = New System.Drawing.Size(201, 6)
        '
        'MeObjBorrar
        '
        Me.MeObjBorrar.Name = "MeObjBorrar"
        Me.MeObjBorrar.Size = New System.Drawing.Size(204, 22)
        Me.MeObjBorrar.Text = "Borrar"
        '
        'MeAyudas
        '
        Me.MeAyudas.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeAyuda, Me.ToolStripSeparator7, Me.DesactivarInfoControlesMenuItem, Me.ToolStripSeparator5, Me.UtilidadesMenuItem, Me.ToolStripSeparator6, Me.MeAcercaDe})
        Me.MeAyudas.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeAyudas.Name = "MeAyudas"
        Me.MeAyudas.Size = New System.Drawing.Size(24, 20)
        Me.MeAyudas.Text = "?"
        '
        'MeAyuda
        '
        Me.MeAyuda.Image = CType(resources.GetObject("MeAyuda.Image"), System.Drawing.Image)
        Me.MeAyuda.Name = "MeAyuda"
        Me.MeAyuda.Size = New System.Drawing.Size(365, 22)
        Me.MeAyuda.Text = "Ayuda"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(362, 6)
        '
        'DesactivarInfoControlesMenuItem
        '
        Me.DesactivarInfoControlesMenuItem.CheckOnClick = True
        Me.DesactivarInfoControlesMenuItem.Name = "DesactivarInfoControlesMenuItem"
        Me.DesactivarInfoControlesMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.DesactivarInfoControlesMenuItem.Text = "Desactivar información de controles (conexión remota)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(362, 6)
        '
        'UtilidadesMenuItem
        '
        Me.UtilidadesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprobarEstructuraMenuItem, Me.CrearVistaAOtraBaseDeDatosMenuItem})
        Me.UtilidadesMenuItem.Name = "UtilidadesMenuItem"
        Me.UtilidadesMenuItem.Size = New System.Drawing.Size(365, 22)
        Me.UtilidadesMenuItem.Text = "Utilidades"
        '
        'ComprobarEstructuraMenuItem
        '
        Me.ComprobarEstructuraMenuItem.Name = "ComprobarEstructuraMenuItem"
        Me.ComprobarEstructuraMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.ComprobarEstructuraMenuItem.Text = "Comprobar estructura de la base de datos"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(362, 6)
        '
        'MeAcercaDe
        '
        Me.MeAcercaDe.Name = "MeAcercaDe"
        Me.MeAcercaDe.Size = New System.Drawing.Size(365, 22)
        Me.MeAcercaDe.Text = "Acerca de DrameZa"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BInformeExcel)
        Me.PanelTop.Controls.Add(Me.BSeccionNueva)
        Me.PanelTop.Controls.Add(Me.Label2)
        Me.PanelTop.Controls.Add(Me.BSeccionAbrir)
        Me.PanelTop.Controls.Add(Me.BDibujarTodo)
        Me.PanelTop.Controls.Add(Me.BSeccionPropiedades)
        Me.PanelTop.Controls.Add(Me.BDibujarActual)
        Me.PanelTop.Controls.Add(Me.BSeccionFlechaDer)
        Me.PanelTop.Controls.Add(Me.TSeccion)
        Me.PanelTop.Controls.Add(Me.BSeccionFlechaIzq)
        Me.PanelTop.Controls.Add(Me.Shape1)
        Me.PanelTop.Controls.Add(Me.BInformeAbrir)
        Me.PanelTop.Controls.Add(Me.BInformeNuevo)
        Me.PanelTop.Controls.Add(Me.Label1)
        Me.PanelTop.Controls.Add(Me.BInformeVariables)
        Me.PanelTop.Controls.Add(Me.BInformePropiedades)
        Me.PanelTop.Controls.Add(Me.BInformeImprimir)
        Me.PanelTop.Controls.Add(Me.BInformeTablas)
        Me.PanelTop.Controls.Add(Me.BInformeVistaPrevia)
        Me.PanelTop.Controls.Add(Me.ShInforme)
        Me.PanelTop.Controls.Add(Me.BPegar)
        Me.PanelTop.Controls.Add(Me.BCopiar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1028, 35)
        Me.PanelTop.TabIndex = 5
        '
        'BInformeExcel
        '
        Me.BInformeExcel.BackColor = System.Drawing.SystemColors.Control
        Me.BInformeExcel.Enabled = False
        Me.BInformeExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformeExcel.Image = My.Resources.Resources.ShowGridlinesHS
        Me.BInformeExcel.Location = New System.Drawing.Point(180, 5)
        Me.BInformeExcel.Name = "BInformeExcel"
        Me.BInformeExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformeExcel.Size = New System.Drawing.Size(30, 24)
        Me.BInformeExcel.TabIndex = 45
        Me.BInformeExcel.TabStop = False
        Me.BInformeExcel.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformeExcel, "Imprimir a una tabla")
        Me.BInformeExcel.UseVisualStyleBackColor = False
        '
        'BSeccionNueva
        '
        Me.BSeccionNueva.BackColor = System.Drawing.SystemColors.Control
        Me.BSeccionNueva.Enabled = False
        Me.BSeccionNueva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeccionNueva.Image = CType(resources.GetObject("BSeccionNueva.Image"), System.Drawing.Image)
        Me.BSeccionNueva.Location = New System.Drawing.Point(489, 5)
        Me.BSeccionNueva.Name = "BSeccionNueva"
        Me.BSeccionNueva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeccionNueva.Size = New System.Drawing.Size(30, 24)
        Me.BSeccionNueva.TabIndex = 43
        Me.BSeccionNueva.TabStop = False
        Me.BSeccionNueva.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BSeccionNueva, "Crear una nueva sección")
        Me.BSeccionNueva.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(441, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Sección"
        '
        'BSeccionAbrir
        '
        Me.BSeccionAbrir.BackColor = System.Drawing.SystemColors.Control
        Me.BSeccionAbrir.Enabled = False
        Me.BSeccionAbrir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeccionAbrir.Image = CType(resources.GetObject("BSeccionAbrir.Image"), System.Drawing.Image)
        Me.BSeccionAbrir.Location = New System.Drawing.Point(520, 5)
        Me.BSeccionAbrir.Name = "BSeccionAbrir"
        Me.BSeccionAbrir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeccionAbrir.Size = New System.Drawing.Size(30, 24)
        Me.BSeccionAbrir.TabIndex = 41
        Me.BSeccionAbrir.TabStop = False
        Me.BSeccionAbrir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BSeccionAbrir, "Buscar una sección")
        Me.BSeccionAbrir.UseVisualStyleBackColor = False
        '
        'BDibujarTodo
        '
        Me.BDibujarTodo.BackColor = System.Drawing.SystemColors.Control
        Me.BDibujarTodo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDibujarTodo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BDibujarTodo.Location = New System.Drawing.Point(810, 5)
        Me.BDibujarTodo.Name = "BDibujarTodo"
        Me.BDibujarTodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDibujarTodo.Size = New System.Drawing.Size(72, 24)
        Me.BDibujarTodo.TabIndex = 40
        Me.BDibujarTodo.Text = "Ver todas"
        Me.BDibujarTodo.UseVisualStyleBackColor = False
        '
        'BSeccionPropiedades
        '
        Me.BSeccionPropiedades.BackColor = System.Drawing.SystemColors.Control
        Me.BSeccionPropiedades.Enabled = False
        Me.BSeccionPropiedades.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeccionPropiedades.Image = CType(resources.GetObject("BSeccionPropiedades.Image"), System.Drawing.Image)
        Me.BSeccionPropiedades.Location = New System.Drawing.Point(551, 5)
        Me.BSeccionPropiedades.Name = "BSeccionPropiedades"
        Me.BSeccionPropiedades.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeccionPropiedades.Size = New System.Drawing.Size(30, 24)
        Me.BSeccionPropiedades.TabIndex = 40
        Me.BSeccionPropiedades.TabStop = False
        Me.BSeccionPropiedades.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BSeccionPropiedades, "Propiedades de la sección actual")
        Me.BSeccionPropiedades.UseVisualStyleBackColor = False
        '
        'BDibujarActual
        '
        Me.BDibujarActual.BackColor = System.Drawing.SystemColors.Control
        Me.BDibujarActual.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDibujarActual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BDibujarActual.Location = New System.Drawing.Point(726, 5)
        Me.BDibujarActual.Name = "BDibujarActual"
        Me.BDibujarActual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDibujarActual.Size = New System.Drawing.Size(78, 24)
        Me.BDibujarActual.TabIndex = 39
        Me.BDibujarActual.Text = "Sólo actual"
        Me.BDibujarActual.UseVisualStyleBackColor = False
        '
        'BSeccionFlechaDer
        '
        Me.BSeccionFlechaDer.BackColor = System.Drawing.SystemColors.Control
        Me.BSeccionFlechaDer.Enabled = False
        Me.BSeccionFlechaDer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeccionFlechaDer.Image = CType(resources.GetObject("BSeccionFlechaDer.Image"), System.Drawing.Image)
        Me.BSeccionFlechaDer.Location = New System.Drawing.Point(685, 5)
        Me.BSeccionFlechaDer.Name = "BSeccionFlechaDer"
        Me.BSeccionFlechaDer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeccionFlechaDer.Size = New System.Drawing.Size(30, 24)
        Me.BSeccionFlechaDer.TabIndex = 39
        Me.BSeccionFlechaDer.TabStop = False
        Me.BSeccionFlechaDer.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BSeccionFlechaDer, "Siguiente sección")
        Me.BSeccionFlechaDer.UseVisualStyleBackColor = False
        '
        'TSeccion
        '
        Me.TSeccion.AcceptsReturn = True
        Me.TSeccion.BackColor = System.Drawing.SystemColors.Window
        Me.TSeccion.Enabled = False
        Me.TSeccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSeccion.Location = New System.Drawing.Point(642, 7)
        Me.TSeccion.MaxLength = 0
        Me.TSeccion.Name = "TSeccion"
        Me.TSeccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSeccion.Size = New System.Drawing.Size(37, 20)
        Me.TSeccion.TabIndex = 38
        '
        'BSeccionFlechaIzq
        '
        Me.BSeccionFlechaIzq.BackColor = System.Drawing.SystemColors.Control
        Me.BSeccionFlechaIzq.Enabled = False
        Me.BSeccionFlechaIzq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeccionFlechaIzq.Image = CType(resources.GetObject("BSeccionFlechaIzq.Image"), System.Drawing.Image)
        Me.BSeccionFlechaIzq.Location = New System.Drawing.Point(606, 5)
        Me.BSeccionFlechaIzq.Name = "BSeccionFlechaIzq"
        Me.BSeccionFlechaIzq.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeccionFlechaIzq.Size = New System.Drawing.Size(30, 24)
        Me.BSeccionFlechaIzq.TabIndex = 37
        Me.BSeccionFlechaIzq.TabStop = False
        Me.BSeccionFlechaIzq.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BSeccionFlechaIzq, "Sección anterior")
        Me.BSeccionFlechaIzq.UseVisualStyleBackColor = False
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.SystemColors.Control
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(435, 3)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(458, 29)
        Me.Shape1.TabIndex = 42
        '
        'BInformeAbrir
        '
        Me.BInformeAbrir.BackColor = System.Drawing.SystemColors.Control
        Me.BInformeAbrir.Enabled = False
        Me.BInformeAbrir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformeAbrir.Image = CType(resources.GetObject("BInformeAbrir.Image"), System.Drawing.Image)
        Me.BInformeAbrir.Location = New System.Drawing.Point(95, 5)
        Me.BInformeAbrir.Name = "BInformeAbrir"
        Me.BInformeAbrir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformeAbrir.Size = New System.Drawing.Size(30, 24)
        Me.BInformeAbrir.TabIndex = 8
        Me.BInformeAbrir.TabStop = False
        Me.BInformeAbrir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformeAbrir, "Abrir informe")
        Me.BInformeAbrir.UseVisualStyleBackColor = False
        '
        'BInformeNuevo
        '
        Me.BInformeNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BInformeNuevo.Enabled = False
        Me.BInformeNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformeNuevo.Image = CType(resources.GetObject("BInformeNuevo.Image"), System.Drawing.Image)
        Me.BInformeNuevo.Location = New System.Drawing.Point(64, 5)
        Me.BInformeNuevo.Name = "BInformeNuevo"
        Me.BInformeNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformeNuevo.Size = New System.Drawing.Size(30, 24)
        Me.BInformeNuevo.TabIndex = 9
        Me.BInformeNuevo.TabStop = False
        Me.BInformeNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformeNuevo, "Crear un nuevo informe")
        Me.BInformeNuevo.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(16, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Informe"
        '
        'BInformeVariables
        '
        Me.BInformeVariables.BackColor = System.Drawing.SystemColors.Control
        Me.BInformeVariables.Enabled = False
        Me.BInformeVariables.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformeVariables.Image = CType(resources.GetObject("BInformeVariables.Image"), System.Drawing.Image)
        Me.BInformeVariables.Location = New System.Drawing.Point(316, 5)
        Me.BInformeVariables.Name = "BInformeVariables"
        Me.BInformeVariables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformeVariables.Size = New System.Drawing.Size(30, 24)
        Me.BInformeVariables.TabIndex = 33
        Me.BInformeVariables.TabStop = False
        Me.BInformeVariables.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformeVariables, "Variables del informe")
        Me.BInformeVariables.UseVisualStyleBackColor = False
        '
        'BInformePropiedades
        '
        Me.BInformePropiedades.BackColor = System.Drawing.SystemColors.Control
        Me.BInformePropiedades.Enabled = False
        Me.BInformePropiedades.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformePropiedades.Image = CType(resources.GetObject("BInformePropiedades.Image"), System.Drawing.Image)
        Me.BInformePropiedades.Location = New System.Drawing.Point(137, 5)
        Me.BInformePropiedades.Name = "BInformePropiedades"
        Me.BInformePropiedades.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformePropiedades.Size = New System.Drawing.Size(30, 24)
        Me.BInformePropiedades.TabIndex = 35
        Me.BInformePropiedades.TabStop = False
        Me.BInformePropiedades.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformePropiedades, "Propiedades del informe")
        Me.BInformePropiedades.UseVisualStyleBackColor = False
        '
        'BInformeImprimir
        '
        Me.BInformeImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BInformeImprimir.Enabled = False
        Me.BInformeImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformeImprimir.Image = CType(resources.GetObject("BInformeImprimir.Image"), System.Drawing.Image)
        Me.BInformeImprimir.Location = New System.Drawing.Point(242, 5)
        Me.BInformeImprimir.Name = "BInformeImprimir"
        Me.BInformeImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformeImprimir.Size = New System.Drawing.Size(30, 24)
        Me.BInformeImprimir.TabIndex = 34
        Me.BInformeImprimir.TabStop = False
        Me.BInformeImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformeImprimir, "Imprimir")
        Me.BInformeImprimir.UseVisualStyleBackColor = False
        '
        'BInformeTablas
        '
        Me.BInformeTablas.BackColor = System.Drawing.SystemColors.Control
        Me.BInformeTablas.Enabled = False
        Me.BInformeTablas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformeTablas.Image = CType(resources.GetObject("BInformeTablas.Image"), System.Drawing.Image)
        Me.BInformeTablas.Location = New System.Drawing.Point(285, 5)
        Me.BInformeTablas.Name = "BInformeTablas"
        Me.BInformeTablas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformeTablas.Size = New System.Drawing.Size(30, 24)
        Me.BInformeTablas.TabIndex = 32
        Me.BInformeTablas.TabStop = False
        Me.BInformeTablas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformeTablas, "Tablas del informe")
        Me.BInformeTablas.UseVisualStyleBackColor = False
        '
        'BInformeVistaPrevia
        '
        Me.BInformeVistaPrevia.BackColor = System.Drawing.SystemColors.Control
        Me.BInformeVistaPrevia.Enabled = False
        Me.BInformeVistaPrevia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BInformeVistaPrevia.Image = CType(resources.GetObject("BInformeVistaPrevia.Image"), System.Drawing.Image)
        Me.BInformeVistaPrevia.Location = New System.Drawing.Point(211, 5)
        Me.BInformeVistaPrevia.Name = "BInformeVistaPrevia"
        Me.BInformeVistaPrevia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BInformeVistaPrevia.Size = New System.Drawing.Size(30, 24)
        Me.BInformeVistaPrevia.TabIndex = 31
        Me.BInformeVistaPrevia.TabStop = False
        Me.BInformeVistaPrevia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BInformeVistaPrevia, "Vista previa")
        Me.BInformeVistaPrevia.UseVisualStyleBackColor = False
        '
        'ShInforme
        '
        Me.ShInforme.BackColor = System.Drawing.SystemColors.Control
        Me.ShInforme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ShInforme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShInforme.Location = New System.Drawing.Point(12, 3)
        Me.ShInforme.Name = "ShInforme"
        Me.ShInforme.Size = New System.Drawing.Size(343, 29)
        Me.ShInforme.TabIndex = 30
        '
        'BPegar
        '
        Me.BPegar.BackColor = System.Drawing.SystemColors.Control
        Me.BPegar.Enabled = False
        Me.BPegar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPegar.Image = CType(resources.GetObject("BPegar.Image"), System.Drawing.Image)
        Me.BPegar.Location = New System.Drawing.Point(395, 5)
        Me.BPegar.Name = "BPegar"
        Me.BPegar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPegar.Size = New System.Drawing.Size(30, 24)
        Me.BPegar.TabIndex = 11
        Me.BPegar.TabStop = False
        Me.BPegar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BPegar, "Pegar objetos")
        Me.BPegar.UseVisualStyleBackColor = False
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Enabled = False
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = CType(resources.GetObject("BCopiar.Image"), System.Drawing.Image)
        Me.BCopiar.Location = New System.Drawing.Point(364, 5)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(30, 24)
        Me.BCopiar.TabIndex = 10
        Me.BCopiar.TabStop = False
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BCopiar, "Copiar objetos")
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusInforme, Me.StatusSeccion, Me.StatusNombreSeccion, Me.StatusObjeto, Me.StatusCoordenadasObjeto, Me.ToolStripStatusLabel1, Me.StatusX, Me.ToolStripStatusLabel2, Me.StatusY})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 819)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1028, 24)
        Me.StatusStrip1.TabIndex = 42
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'StatusInforme
        '
        Me.StatusInforme.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusInforme.Name = "StatusInforme"
        Me.StatusInforme.Size = New System.Drawing.Size(53, 19)
        Me.StatusInforme.Text = "Informe"
        Me.StatusInforme.ToolTipText = "Informe"
        '
        'StatusSeccion
        '
        Me.StatusSeccion.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusSeccion.Name = "StatusSeccion"
        Me.StatusSeccion.Size = New System.Drawing.Size(52, 19)
        Me.StatusSeccion.Text = "Sección"
        Me.StatusSeccion.ToolTipText = "Número de sección"
        '
        'StatusNombreSeccion
        '
        Me.StatusNombreSeccion.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusNombreSeccion.Name = "StatusNombreSeccion"
        Me.StatusNombreSeccion.Size = New System.Drawing.Size(96, 19)
        Me.StatusNombreSeccion.Text = "NombreSección"
        Me.StatusNombreSeccion.ToolTipText = "Nombre de sección"
        '
        'StatusObjeto
        '
        Me.StatusObjeto.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusObjeto.Name = "StatusObjeto"
        Me.StatusObjeto.Size = New System.Drawing.Size(47, 19)
        Me.StatusObjeto.Text = "Objeto"
        Me.StatusObjeto.ToolTipText = "Número de objeto"
        '
        'StatusCoordenadasObjeto
        '
        Me.StatusCoordenadasObjeto.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusCoordenadasObjeto.Name = "StatusCoordenadasObjeto"
        Me.StatusCoordenadasObjeto.Size = New System.Drawing.Size(117, 19)
        Me.StatusCoordenadasObjeto.Text = "CoordenadasObjeto"
        Me.StatusCoordenadasObjeto.ToolTipText = "Coordenadas del objeto"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(26, 19)
        Me.ToolStripStatusLabel1.Text = "X="
        '
        'StatusX
        '
        Me.StatusX.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusX.Name = "StatusX"
        Me.StatusX.Size = New System.Drawing.Size(49, 19)
        Me.StatusX.Text = "X raton"
        Me.StatusX.ToolTipText = "Coordenada X"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(26, 19)
        Me.ToolStripStatusLabel2.Text = "Y="
        '
        'StatusY
        '
        Me.StatusY.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.StatusY.Name = "StatusY"
        Me.StatusY.Size = New System.Drawing.Size(49, 19)
        Me.StatusY.Text = "Y raton"
        Me.StatusY.ToolTipText = "Coordenada Y"
        '
        'PanelIzq
        '
        Me.PanelIzq.Controls.Add(Me.ChVerOrden)
        Me.PanelIzq.Controls.Add(Me.LVer)
        Me.PanelIzq.Controls.Add(Me.BObjGrafico)
        Me.PanelIzq.Controls.Add(Me.BObjCodBarras)
        Me.PanelIzq.Controls.Add(Me.BObjSaltoPagina)
        Me.PanelIzq.Controls.Add(Me.BObjVariables)
        Me.PanelIzq.Controls.Add(Me.ChVerFormatos)
        Me.PanelIzq.Controls.Add(Me.BObjSql)
        Me.PanelIzq.Controls.Add(Me.BObjPagina)
        Me.PanelIzq.Controls.Add(Me.BObjCampo)
        Me.PanelIzq.Controls.Add(Me.BObjTexto)
        Me.PanelIzq.Controls.Add(Me.BObjFecha)
        Me.PanelIzq.Controls.Add(Me.BObjImagen)
        Me.PanelIzq.Controls.Add(Me.BObjMarco)
        Me.PanelIzq.Controls.Add(Me.BObjLinea)
        Me.PanelIzq.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelIzq.Location = New System.Drawing.Point(0, 59)
        Me.PanelIzq.Name = "PanelIzq"
        Me.PanelIzq.Size = New System.Drawing.Size(64, 760)
        Me.PanelIzq.TabIndex = 43
        '
        'ChVerOrden
        '
        Me.ChVerOrden.AutoSize = True
        Me.ChVerOrden.Location = New System.Drawing.Point(6, 524)
        Me.ChVerOrden.Name = "ChVerOrden"
        Me.ChVerOrden.Size = New System.Drawing.Size(55, 17)
        Me.ChVerOrden.TabIndex = 47
        Me.ChVerOrden.Text = "Orden"
        Me.ChVerOrden.UseVisualStyleBackColor = True
        '
        'LVer
        '
        Me.LVer.Location = New System.Drawing.Point(7, 488)
        Me.LVer.Name = "LVer"
        Me.LVer.Size = New System.Drawing.Size(20, 13)
        Me.LVer.TabIndex = 46
        Me.LVer.Text = "Ver:"
        '
        'BObjGrafico
        '
        Me.BObjGrafico.BackColor = System.Drawing.SystemColors.Control
        Me.BObjGrafico.Enabled = False
        Me.BObjGrafico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjGrafico.Image = CType(resources.GetObject("BObjGrafico.Image"), System.Drawing.Image)
        Me.BObjGrafico.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjGrafico.Location = New System.Drawing.Point(3, 400)
        Me.BObjGrafico.Name = "BObjGrafico"
        Me.BObjGrafico.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjGrafico.Size = New System.Drawing.Size(58, 35)
        Me.BObjGrafico.TabIndex = 45
        Me.BObjGrafico.TabStop = False
        Me.BObjGrafico.Text = "Gráfico"
        Me.BObjGrafico.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjGrafico.UseVisualStyleBackColor = False
        '
        'BObjCodBarras
        '
        Me.BObjCodBarras.BackColor = System.Drawing.SystemColors.Control
        Me.BObjCodBarras.Enabled = False
        Me.BObjCodBarras.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjCodBarras.Image = CType(resources.GetObject("BObjCodBarras.Image"), System.Drawing.Image)
        Me.BObjCodBarras.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjCodBarras.Location = New System.Drawing.Point(3, 361)
        Me.BObjCodBarras.Name = "BObjCodBarras"
        Me.BObjCodBarras.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjCodBarras.Size = New System.Drawing.Size(58, 35)
        Me.BObjCodBarras.TabIndex = 44
        Me.BObjCodBarras.TabStop = False
        Me.BObjCodBarras.Text = "C. barras"
        Me.BObjCodBarras.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjCodBarras.UseVisualStyleBackColor = False
        '
        'BObjSaltoPagina
        '
        Me.BObjSaltoPagina.BackColor = System.Drawing.SystemColors.Control
        Me.BObjSaltoPagina.Enabled = False
        Me.BObjSaltoPagina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjSaltoPagina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjSaltoPagina.Location = New System.Drawing.Point(3, 323)
        Me.BObjSaltoPagina.Name = "BObjSaltoPagina"
        Me.BObjSaltoPagina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjSaltoPagina.Size = New System.Drawing.Size(58, 35)
        Me.BObjSaltoPagina.TabIndex = 43
        Me.BObjSaltoPagina.TabStop = False
        Me.BObjSaltoPagina.Text = "Salto página"
        Me.BObjSaltoPagina.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjSaltoPagina.UseVisualStyleBackColor = False
        '
        'BObjVariables
        '
        Me.BObjVariables.BackColor = System.Drawing.SystemColors.Control
        Me.BObjVariables.Enabled = False
        Me.BObjVariables.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjVariables.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjVariables.Location = New System.Drawing.Point(3, 444)
        Me.BObjVariables.Name = "BObjVariables"
        Me.BObjVariables.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjVariables.Size = New System.Drawing.Size(58, 22)
        Me.BObjVariables.TabIndex = 42
        Me.BObjVariables.TabStop = False
        Me.BObjVariables.Text = "Variables"
        Me.BObjVariables.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjVariables.UseVisualStyleBackColor = False
        '
        'ChVerFormatos
        '
        Me.ChVerFormatos.AutoSize = True
        Me.ChVerFormatos.Location = New System.Drawing.Point(6, 507)
        Me.ChVerFormatos.Name = "ChVerFormatos"
        Me.ChVerFormatos.Size = New System.Drawing.Size(64, 17)
        Me.ChVerFormatos.TabIndex = 41
        Me.ChVerFormatos.Text = "Formato"
        Me.ChVerFormatos.UseVisualStyleBackColor = True
        '
        'BObjSql
        '
        Me.BObjSql.BackColor = System.Drawing.SystemColors.Control
        Me.BObjSql.Enabled = False
        Me.BObjSql.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjSql.Image = CType(resources.GetObject("BObjSql.Image"), System.Drawing.Image)
        Me.BObjSql.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjSql.Location = New System.Drawing.Point(3, 251)
        Me.BObjSql.Name = "BObjSql"
        Me.BObjSql.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjSql.Size = New System.Drawing.Size(58, 35)
        Me.BObjSql.TabIndex = 37
        Me.BObjSql.TabStop = False
        Me.BObjSql.Text = "Sql"
        Me.BObjSql.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjSql.UseVisualStyleBackColor = False
        '
        'BObjPagina
        '
        Me.BObjPagina.BackColor = System.Drawing.SystemColors.Control
        Me.BObjPagina.Enabled = False
        Me.BObjPagina.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjPagina.Image = CType(resources.GetObject("BObjPagina.Image"), System.Drawing.Image)
        Me.BObjPagina.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjPagina.Location = New System.Drawing.Point(3, 287)
        Me.BObjPagina.Name = "BObjPagina"
        Me.BObjPagina.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjPagina.Size = New System.Drawing.Size(58, 35)
        Me.BObjPagina.TabIndex = 38
        Me.BObjPagina.TabStop = False
        Me.BObjPagina.Text = "Página"
        Me.BObjPagina.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjPagina.UseVisualStyleBackColor = False
        '
        'BObjCampo
        '
        Me.BObjCampo.BackColor = System.Drawing.SystemColors.Control
        Me.BObjCampo.Enabled = False
        Me.BObjCampo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjCampo.Image = CType(resources.GetObject("BObjCampo.Image"), System.Drawing.Image)
        Me.BObjCampo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjCampo.Location = New System.Drawing.Point(3, 215)
        Me.BObjCampo.Name = "BObjCampo"
        Me.BObjCampo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjCampo.Size = New System.Drawing.Size(58, 35)
        Me.BObjCampo.TabIndex = 36
        Me.BObjCampo.TabStop = False
        Me.BObjCampo.Text = "Campo"
        Me.BObjCampo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjCampo.UseVisualStyleBackColor = False
        '
        'BObjTexto
        '
        Me.BObjTexto.BackColor = System.Drawing.SystemColors.Control
        Me.BObjTexto.Enabled = False
        Me.BObjTexto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjTexto.Image = CType(resources.GetObject("BObjTexto.Image"), System.Drawing.Image)
        Me.BObjTexto.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjTexto.Location = New System.Drawing.Point(3, 179)
        Me.BObjTexto.Name = "BObjTexto"
        Me.BObjTexto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjTexto.Size = New System.Drawing.Size(58, 35)
        Me.BObjTexto.TabIndex = 35
        Me.BObjTexto.TabStop = False
        Me.BObjTexto.Text = "Texto"
        Me.BObjTexto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjTexto.UseVisualStyleBackColor = False
        '
        'BObjFecha
        '
        Me.BObjFecha.BackColor = System.Drawing.SystemColors.Control
        Me.BObjFecha.Enabled = False
        Me.BObjFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjFecha.Image = CType(resources.GetObject("BObjFecha.Image"), System.Drawing.Image)
        Me.BObjFecha.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjFecha.Location = New System.Drawing.Point(3, 143)
        Me.BObjFecha.Name = "BObjFecha"
        Me.BObjFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjFecha.Size = New System.Drawing.Size(58, 35)
        Me.BObjFecha.TabIndex = 34
        Me.BObjFecha.TabStop = False
        Me.BObjFecha.Text = "Fecha"
        Me.BObjFecha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjFecha.UseVisualStyleBackColor = False
        '
        'BObjImagen
        '
        Me.BObjImagen.BackColor = System.Drawing.SystemColors.Control
        Me.BObjImagen.Enabled = False
        Me.BObjImagen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjImagen.Image = CType(resources.GetObject("BObjImagen.Image"), System.Drawing.Image)
        Me.BObjImagen.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjImagen.Location = New System.Drawing.Point(3, 107)
        Me.BObjImagen.Name = "BObjImagen"
        Me.BObjImagen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjImagen.Size = New System.Drawing.Size(58, 35)
        Me.BObjImagen.TabIndex = 33
        Me.BObjImagen.TabStop = False
        Me.BObjImagen.Text = "Imagen"
        Me.BObjImagen.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjImagen.UseVisualStyleBackColor = False
        '
        'BObjMarco
        '
        Me.BObjMarco.BackColor = System.Drawing.SystemColors.Control
        Me.BObjMarco.Enabled = False
        Me.BObjMarco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjMarco.Image = CType(resources.GetObject("BObjMarco.Image"), System.Drawing.Image)
        Me.BObjMarco.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjMarco.Location = New System.Drawing.Point(3, 69)
        Me.BObjMarco.Name = "BObjMarco"
        Me.BObjMarco.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjMarco.Size = New System.Drawing.Size(58, 35)
        Me.BObjMarco.TabIndex = 32
        Me.BObjMarco.TabStop = False
        Me.BObjMarco.Text = "Marco"
        Me.BObjMarco.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjMarco.UseVisualStyleBackColor = False
        '
        'BObjLinea
        '
        Me.BObjLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BObjLinea.Enabled = False
        Me.BObjLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObjLinea.Image = CType(resources.GetObject("BObjLinea.Image"), System.Drawing.Image)
        Me.BObjLinea.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BObjLinea.Location = New System.Drawing.Point(3, 32)
        Me.BObjLinea.Name = "BObjLinea"
        Me.BObjLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObjLinea.Size = New System.Drawing.Size(58, 35)
        Me.BObjLinea.TabIndex = 31
        Me.BObjLinea.TabStop = False
        Me.BObjLinea.Text = "Línea"
        Me.BObjLinea.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObjLinea.UseVisualStyleBackColor = False
        '
        'HS1
        '
        Me.HS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HS1.LargeChange = 2
        Me.HS1.Location = New System.Drawing.Point(28, 743)
        Me.HS1.Maximum = 51
        Me.HS1.Name = "HS1"
        Me.HS1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HS1.Size = New System.Drawing.Size(735, 17)
        Me.HS1.TabIndex = 46
        Me.HS1.TabStop = True
        '
        'VS1
        '
        Me.VS1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VS1.LargeChange = 2
        Me.VS1.Location = New System.Drawing.Point(763, 28)
        Me.VS1.Maximum = 51
        Me.VS1.Name = "VS1"
        Me.VS1.Size = New System.Drawing.Size(18, 715)
        Me.VS1.TabIndex = 45
        Me.VS1.TabStop = True
        '
        'PP1
        '
        Me.PP1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PP1.BackColor = System.Drawing.Color.White
        Me.PP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PP1.Location = New System.Drawing.Point(28, 28)
        Me.PP1.Name = "PP1"
        Me.PP1.Size = New System.Drawing.Size(736, 715)
        Me.PP1.TabIndex = 47
        Me.PP1.TabStop = False
        '
        'PictX
        '
        Me.PictX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictX.BackColor = System.Drawing.Color.White
        Me.PictX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictX.Location = New System.Drawing.Point(28, 0)
        Me.PictX.Name = "PictX"
        Me.PictX.Size = New System.Drawing.Size(753, 28)
        Me.PictX.TabIndex = 48
        Me.PictX.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.SplitC)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(64, 59)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(964, 760)
        Me.Panel1.TabIndex = 49
        '
        'SplitC
        '
        Me.SplitC.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitC.Location = New System.Drawing.Point(0, 0)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.PictX)
        Me.SplitC.Panel1.Controls.Add(Me.HS1)
        Me.SplitC.Panel1.Controls.Add(Me.PictY)
        Me.SplitC.Panel1.Controls.Add(Me.PP1)
        Me.SplitC.Panel1.Controls.Add(Me.VS1)
        Me.SplitC.Panel1.Text = "Panel1"
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GrValor)
        Me.SplitC.Panel2.Controls.Add(Me.GrCondiciones)
        Me.SplitC.Panel2.Controls.Add(Me.GrFormato)
        Me.SplitC.Panel2.Controls.Add(Me.GrAlineacion)
        Me.SplitC.Panel2.Controls.Add(Me.GrPosicion)
        Me.SplitC.Panel2.Controls.Add(Me.GrTipoObjeto)
        Me.SplitC.Panel2.Controls.Add(Me.PanelTopPropiedades)
        Me.SplitC.Panel2.Controls.Add(Me.GrOtrosDatos)
        Me.SplitC.Panel2.Padding = New System.Windows.Forms.Padding(3)
        Me.SplitC.Panel2.Text = "Panel2"
        Me.SplitC.Size = New System.Drawing.Size(964, 760)
        Me.SplitC.SplitterPosition = 178
        Me.SplitC.TabIndex = 50
        Me.SplitC.Text = "SplitContainerControl1"
        '
        'PictY
        '
        Me.PictY.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictY.BackColor = System.Drawing.Color.White
        Me.PictY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictY.Location = New System.Drawing.Point(0, 28)
        Me.PictY.Name = "PictY"
        Me.PictY.Size = New System.Drawing.Size(28, 732)
        Me.PictY.TabIndex = 49
        Me.PictY.TabStop = False
        '
        'GrValor
        '
        Me.GrValor.Controls.Add(Me.TValor)
        Me.GrValor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrValor.Location = New System.Drawing.Point(3, 503)
        Me.GrValor.Name = "GrValor"
        Me.GrValor.Size = New System.Drawing.Size(172, 204)
        Me.GrValor.TabIndex = 55
        Me.GrValor.Text = "Valor"
        '
        'TValor
        '
        Me.TValor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TValor.Location = New System.Drawing.Point(6, 23)
        Me.TValor.Name = "TValor"
        Me.TValor.Size = New System.Drawing.Size(162, 176)
        Me.TValor.TabIndex = 0
        '
        'GrCondiciones
        '
        Me.GrCondiciones.Controls.Add(Me.ChOmitirCero)
        Me.GrCondiciones.Controls.Add(Me.ChUltimaLinea)
        Me.GrCondiciones.Controls.Add(Me.ChPrimeraTrasSaltoLinea)
        Me.GrCondiciones.Controls.Add(Me.ChPrimeraLinea)
        Me.GrCondiciones.Controls.Add(Me.ChDespuesSubseccion)
        Me.GrCondiciones.Controls.Add(Me.TCopia)
        Me.GrCondiciones.Controls.Add(Me.LabelControl8)
        Me.GrCondiciones.Controls.Add(Me.TCondicion)
        Me.GrCondiciones.Controls.Add(Me.LabelControl9)
        Me.GrCondiciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrCondiciones.Location = New System.Drawing.Point(3, 374)
        Me.GrCondiciones.Name = "GrCondiciones"
        Me.GrCondiciones.Size = New System.Drawing.Size(172, 129)
        Me.GrCondiciones.TabIndex = 54
        Me.GrCondiciones.Text = "Condiciones"
        '
        'ChOmitirCero
        '
        Me.ChOmitirCero.EditValue = Nothing
        Me.ChOmitirCero.Location = New System.Drawing.Point(108, 50)
        Me.ChOmitirCero.Name = "ChOmitirCero"
        Me.ChOmitirCero.Properties.AllowGrayed = True
        Me.ChOmitirCero.Properties.Caption = "Omitir 0"
        Me.ChOmitirCero.Size = New System.Drawing.Size(65, 20)
        Me.ChOmitirCero.TabIndex = 31
        '
        'ChUltimaLinea
        '
        Me.ChUltimaLinea.EditValue = Nothing
        Me.ChUltimaLinea.Location = New System.Drawing.Point(6, 108)
        Me.ChUltimaLinea.Name = "ChUltimaLinea"
        Me.ChUltimaLinea.Properties.AllowGrayed = True
        Me.ChUltimaLinea.Properties.Caption = "Sólo en la última línea"
        Me.ChUltimaLinea.Size = New System.Drawing.Size(145, 20)
        Me.ChUltimaLinea.TabIndex = 30
        '
        'ChPrimeraTrasSaltoLinea
        '
        Me.ChPrimeraTrasSaltoLinea.EditValue = Nothing
        Me.ChPrimeraTrasSaltoLinea.Location = New System.Drawing.Point(117, 90)
        Me.ChPrimeraTrasSaltoLinea.Name = "ChPrimeraTrasSaltoLinea"
        Me.ChPrimeraTrasSaltoLinea.Properties.AllowGrayed = True
        Me.ChPrimeraTrasSaltoLinea.Properties.Caption = "Salto"
        Me.ChPrimeraTrasSaltoLinea.Size = New System.Drawing.Size(47, 20)
        Me.ChPrimeraTrasSaltoLinea.TabIndex = 29
        Me.ChPrimeraTrasSaltoLinea.ToolTip = "En la 1ª línea tras cada salto de página"
        '
        'ChPrimeraLinea
        '
        Me.ChPrimeraLinea.EditValue = Nothing
        Me.ChPrimeraLinea.Location = New System.Drawing.Point(6, 90)
        Me.ChPrimeraLinea.Name = "ChPrimeraLinea"
        Me.ChPrimeraLinea.Properties.AllowGrayed = True
        Me.ChPrimeraLinea.Properties.Caption = "Sólo en la 1ª línea"
        Me.ChPrimeraLinea.Size = New System.Drawing.Size(111, 20)
        Me.ChPrimeraLinea.TabIndex = 28
        '
        'ChDespuesSubseccion
        '
        Me.ChDespuesSubseccion.EditValue = Nothing
        Me.ChDespuesSubseccion.Location = New System.Drawing.Point(6, 73)
        Me.ChDespuesSubseccion.Name = "ChDespuesSubseccion"
        Me.ChDespuesSubseccion.Properties.AllowGrayed = True
        Me.ChDespuesSubseccion.Properties.Caption = "Después de subsección"
        Me.ChDespuesSubseccion.Size = New System.Drawing.Size(147, 20)
        Me.ChDespuesSubseccion.TabIndex = 27
        Me.ChDespuesSubseccion.ToolTip = "Imprimir el objeto después de la subsección"
        '
        'TCopia
        '
        Me.TCopia.Location = New System.Drawing.Point(63, 50)
        Me.TCopia.Name = "TCopia"
        Me.TCopia.Size = New System.Drawing.Size(37, 20)
        Me.TCopia.TabIndex = 26
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(11, 53)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl8.TabIndex = 25
        Me.LabelControl8.Text = "Copia"
        '
        'TCondicion
        '
        Me.TCondicion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCondicion.Location = New System.Drawing.Point(63, 26)
        Me.TCondicion.Name = "TCondicion"
        Me.TCondicion.Size = New System.Drawing.Size(103, 20)
        Me.TCondicion.TabIndex = 24
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(11, 29)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(46, 13)
        Me.LabelControl9.TabIndex = 23
        Me.LabelControl9.Text = "Condición"
        '
        'GrFormato
        '
        Me.GrFormato.Controls.Add(Me.LRelleno)
        Me.GrFormato.Controls.Add(Me.TEstilo)
        Me.GrFormato.Controls.Add(Me.TFormato)
        Me.GrFormato.Controls.Add(Me.LabelControl6)
        Me.GrFormato.Controls.Add(Me.LabelControl5)
        Me.GrFormato.Controls.Add(Me.TGrosor)
        Me.GrFormato.Controls.Add(Me.LabelControl7)
        Me.GrFormato.Controls.Add(Me.LColor_1)
        Me.GrFormato.Controls.Add(Me.LColor_0)
        Me.GrFormato.Controls.Add(Me.LColor)
        Me.GrFormato.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrFormato.Location = New System.Drawing.Point(3, 276)
        Me.GrFormato.Name = "GrFormato"
        Me.GrFormato.Size = New System.Drawing.Size(172, 98)
        Me.GrFormato.TabIndex = 53
        Me.GrFormato.Text = "Formato"
        '
        'LRelleno
        '
        Me.LRelleno.Location = New System.Drawing.Point(95, 29)
        Me.LRelleno.Name = "LRelleno"
        Me.LRelleno.Size = New System.Drawing.Size(35, 13)
        Me.LRelleno.TabIndex = 27
        Me.LRelleno.Text = "Relleno"
        '
        'TEstilo
        '
        Me.TEstilo.Location = New System.Drawing.Point(121, 51)
        Me.TEstilo.Name = "TEstilo"
        Me.TEstilo.Size = New System.Drawing.Size(47, 20)
        Me.TEstilo.TabIndex = 26
        '
        'TFormato
        '
        Me.TFormato.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFormato.Location = New System.Drawing.Point(55, 73)
        Me.TFormato.Name = "TFormato"
        Me.TFormato.Size = New System.Drawing.Size(113, 20)
        Me.TFormato.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(94, 54)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl6.TabIndex = 25
        Me.LabelControl6.Text = "Estilo"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(11, 76)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl5.TabIndex = 2
        Me.LabelControl5.Text = "Formato"
        '
        'TGrosor
        '
        Me.TGrosor.Location = New System.Drawing.Point(55, 51)
        Me.TGrosor.Name = "TGrosor"
        Me.TGrosor.Size = New System.Drawing.Size(33, 20)
        Me.TGrosor.TabIndex = 24
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(11, 54)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl7.TabIndex = 23
        Me.LabelControl7.Text = "Grosor"
        '
        'LColor_1
        '
        Me.LColor_1.BackColor = System.Drawing.Color.Black
        Me.LColor_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColor_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColor_1.Location = New System.Drawing.Point(133, 24)
        Me.LColor_1.Name = "LColor_1"
        Me.LColor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColor_1.Size = New System.Drawing.Size(35, 25)
        Me.LColor_1.TabIndex = 4
        '
        'LColor_0
        '
        Me.LColor_0.BackColor = System.Drawing.Color.Black
        Me.LColor_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LColor_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LColor_0.Location = New System.Drawing.Point(55, 24)
        Me.LColor_0.Name = "LColor_0"
        Me.LColor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LColor_0.Size = New System.Drawing.Size(34, 25)
        Me.LColor_0.TabIndex = 3
        '
        'LColor
        '
        Me.LColor.Location = New System.Drawing.Point(11, 29)
        Me.LColor.Name = "LColor"
        Me.LColor.Size = New System.Drawing.Size(25, 13)
        Me.LColor.TabIndex = 0
        Me.LColor.Text = "Color"
        '
        'GrAlineacion
        '
        Me.GrAlineacion.Controls.Add(Me.LAlineacion)
        Me.GrAlineacion.Controls.Add(Me.RaAlineacionJustificada)
        Me.GrAlineacion.Controls.Add(Me.RaAlineacionDerecha)
        Me.GrAlineacion.Controls.Add(Me.RaAlineacionCentrada)
        Me.GrAlineacion.Controls.Add(Me.RaAlineacionIzquierda)
        Me.GrAlineacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrAlineacion.Location = New System.Drawing.Point(3, 226)
        Me.GrAlineacion.Name = "GrAlineacion"
        Me.GrAlineacion.Size = New System.Drawing.Size(172, 50)
        Me.GrAlineacion.TabIndex = 51
        Me.GrAlineacion.Text = "Alineación"
        '
        'LAlineacion
        '
        Me.LAlineacion.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.LAlineacion.Appearance.Options.UseBackColor = True
        Me.LAlineacion.Location = New System.Drawing.Point(77, 3)
        Me.LAlineacion.Name = "LAlineacion"
        Me.LAlineacion.Size = New System.Drawing.Size(8, 13)
        Me.LAlineacion.TabIndex = 10
        Me.LAlineacion.Text = ".."
        '
        'RaAlineacionJustificada
        '
        Me.RaAlineacionJustificada.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaAlineacionJustificada.BackColor = System.Drawing.SystemColors.Control
        Me.RaAlineacionJustificada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaAlineacionJustificada.Image = CType(resources.GetObject("RaAlineacionJustificada.Image"), System.Drawing.Image)
        Me.RaAlineacionJustificada.Location = New System.Drawing.Point(125, 22)
        Me.RaAlineacionJustificada.Name = "RaAlineacionJustificada"
        Me.RaAlineacionJustificada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaAlineacionJustificada.Size = New System.Drawing.Size(37, 25)
        Me.RaAlineacionJustificada.TabIndex = 7
        Me.RaAlineacionJustificada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaAlineacionJustificada.UseVisualStyleBackColor = False
        '
        'RaAlineacionDerecha
        '
        Me.RaAlineacionDerecha.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaAlineacionDerecha.BackColor = System.Drawing.SystemColors.Control
        Me.RaAlineacionDerecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaAlineacionDerecha.Image = CType(resources.GetObject("RaAlineacionDerecha.Image"), System.Drawing.Image)
        Me.RaAlineacionDerecha.Location = New System.Drawing.Point(85, 22)
        Me.RaAlineacionDerecha.Name = "RaAlineacionDerecha"
        Me.RaAlineacionDerecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaAlineacionDerecha.Size = New System.Drawing.Size(37, 25)
        Me.RaAlineacionDerecha.TabIndex = 6
        Me.RaAlineacionDerecha.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaAlineacionDerecha.UseVisualStyleBackColor = False
        '
        'RaAlineacionCentrada
        '
        Me.RaAlineacionCentrada.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaAlineacionCentrada.BackColor = System.Drawing.SystemColors.Control
        Me.RaAlineacionCentrada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaAlineacionCentrada.Image = CType(resources.GetObject("RaAlineacionCentrada.Image"), System.Drawing.Image)
        Me.RaAlineacionCentrada.Location = New System.Drawing.Point(45, 22)
        Me.RaAlineacionCentrada.Name = "RaAlineacionCentrada"
        Me.RaAlineacionCentrada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaAlineacionCentrada.Size = New System.Drawing.Size(37, 25)
        Me.RaAlineacionCentrada.TabIndex = 5
        Me.RaAlineacionCentrada.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaAlineacionCentrada.UseVisualStyleBackColor = False
        '
        'RaAlineacionIzquierda
        '
        Me.RaAlineacionIzquierda.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaAlineacionIzquierda.BackColor = System.Drawing.SystemColors.Control
        Me.RaAlineacionIzquierda.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaAlineacionIzquierda.Image = CType(resources.GetObject("RaAlineacionIzquierda.Image"), System.Drawing.Image)
        Me.RaAlineacionIzquierda.Location = New System.Drawing.Point(5, 22)
        Me.RaAlineacionIzquierda.Name = "RaAlineacionIzquierda"
        Me.RaAlineacionIzquierda.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaAlineacionIzquierda.Size = New System.Drawing.Size(37, 25)
        Me.RaAlineacionIzquierda.TabIndex = 4
        Me.RaAlineacionIzquierda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.RaAlineacionIzquierda.UseVisualStyleBackColor = False
        '
        'GrPosicion
        '
        Me.GrPosicion.Controls.Add(Me.TYmax)
        Me.GrPosicion.Controls.Add(Me.LabelControl11)
        Me.GrPosicion.Controls.Add(Me.ChNoIncrementarY)
        Me.GrPosicion.Controls.Add(Me.ChMultilinea)
        Me.GrPosicion.Controls.Add(Me.LabelControl4)
        Me.GrPosicion.Controls.Add(Me.ChAjustar)
        Me.GrPosicion.Controls.Add(Me.TGiro)
        Me.GrPosicion.Controls.Add(Me.LGiro)
        Me.GrPosicion.Controls.Add(Me.TLongitud)
        Me.GrPosicion.Controls.Add(Me.LabelControl3)
        Me.GrPosicion.Controls.Add(Me.TIncrementoY)
        Me.GrPosicion.Controls.Add(Me.LabelControl2)
        Me.GrPosicion.Controls.Add(Me.TY2)
        Me.GrPosicion.Controls.Add(Me.LabelControl1)
        Me.GrPosicion.Controls.Add(Me.TX2)
        Me.GrPosicion.Controls.Add(Me.LX2)
        Me.GrPosicion.Controls.Add(Me.TY1)
        Me.GrPosicion.Controls.Add(Me.LY1)
        Me.GrPosicion.Controls.Add(Me.TX1)
        Me.GrPosicion.Controls.Add(Me.LX1)
        Me.GrPosicion.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrPosicion.Location = New System.Drawing.Point(3, 81)
        Me.GrPosicion.Name = "GrPosicion"
        Me.GrPosicion.Size = New System.Drawing.Size(172, 145)
        Me.GrPosicion.TabIndex = 50
        Me.GrPosicion.Text = "Posición y tamaño (cm)"
        '
        'TYmax
        '
        Me.TYmax.Location = New System.Drawing.Point(34, 66)
        Me.TYmax.Name = "TYmax"
        Me.TYmax.Size = New System.Drawing.Size(47, 20)
        Me.TYmax.TabIndex = 28
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(26, 13)
        Me.LabelControl11.TabIndex = 27
        Me.LabelControl11.Text = "Ymax"
        '
        'ChNoIncrementarY
        '
        Me.ChNoIncrementarY.EditValue = Nothing
        Me.ChNoIncrementarY.Location = New System.Drawing.Point(98, 122)
        Me.ChNoIncrementarY.Name = "ChNoIncrementarY"
        Me.ChNoIncrementarY.Properties.AllowGrayed = True
        Me.ChNoIncrementarY.Properties.Caption = "No incr. Y"
        Me.ChNoIncrementarY.Size = New System.Drawing.Size(74, 20)
        Me.ChNoIncrementarY.TabIndex = 26
        '
        'ChMultilinea
        '
        Me.ChMultilinea.EditValue = Nothing
        Me.ChMultilinea.Location = New System.Drawing.Point(98, 105)
        Me.ChMultilinea.Name = "ChMultilinea"
        Me.ChMultilinea.Properties.AllowGrayed = True
        Me.ChMultilinea.Properties.Caption = "Multilinea"
        Me.ChMultilinea.Size = New System.Drawing.Size(65, 20)
        Me.ChMultilinea.TabIndex = 25
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(82, 111)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(5, 13)
        Me.LabelControl4.TabIndex = 24
        Me.LabelControl4.Text = "º"
        '
        'ChAjustar
        '
        Me.ChAjustar.EditValue = Nothing
        Me.ChAjustar.Location = New System.Drawing.Point(98, 87)
        Me.ChAjustar.Name = "ChAjustar"
        Me.ChAjustar.Properties.AllowGrayed = True
        Me.ChAjustar.Properties.Caption = "Ajustar L"
        Me.ChAjustar.Size = New System.Drawing.Size(71, 20)
        Me.ChAjustar.TabIndex = 23
        '
        'TGiro
        '
        Me.TGiro.Location = New System.Drawing.Point(34, 108)
        Me.TGiro.Name = "TGiro"
        Me.TGiro.Size = New System.Drawing.Size(47, 20)
        Me.TGiro.TabIndex = 22
        '
        'LGiro
        '
        Me.LGiro.Location = New System.Drawing.Point(15, 111)
        Me.LGiro.Name = "LGiro"
        Me.LGiro.Size = New System.Drawing.Size(8, 13)
        Me.LGiro.TabIndex = 21
        Me.LGiro.Text = "Ɵ"
        '
        'TLongitud
        '
        Me.TLongitud.Location = New System.Drawing.Point(34, 87)
        Me.TLongitud.Name = "TLongitud"
        Me.TLongitud.Size = New System.Drawing.Size(47, 20)
        Me.TLongitud.TabIndex = 20
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(15, 90)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(5, 13)
        Me.LabelControl3.TabIndex = 19
        Me.LabelControl3.Text = "L"
        '
        'TIncrementoY
        '
        Me.TIncrementoY.Location = New System.Drawing.Point(110, 66)
        Me.TIncrementoY.Name = "TIncrementoY"
        Me.TIncrementoY.Size = New System.Drawing.Size(47, 20)
        Me.TIncrementoY.TabIndex = 18
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(92, 69)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl2.TabIndex = 17
        Me.LabelControl2.Text = "∆Y"
        Me.LabelControl2.ToolTip = "∆Y en la pantalla diseño.No tiene efecto en la impresión del documento."
        '
        'TY2
        '
        Me.TY2.Location = New System.Drawing.Point(110, 45)
        Me.TY2.Name = "TY2"
        Me.TY2.Size = New System.Drawing.Size(47, 20)
        Me.TY2.TabIndex = 7
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(92, 48)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl1.TabIndex = 6
        Me.LabelControl1.Text = "Y2"
        '
        'TX2
        '
        Me.TX2.Location = New System.Drawing.Point(110, 24)
        Me.TX2.Name = "TX2"
        Me.TX2.Size = New System.Drawing.Size(47, 20)
        Me.TX2.TabIndex = 5
        '
        'LX2
        '
        Me.LX2.Location = New System.Drawing.Point(92, 27)
        Me.LX2.Name = "LX2"
        Me.LX2.Size = New System.Drawing.Size(12, 13)
        Me.LX2.TabIndex = 4
        Me.LX2.Text = "X2"
        '
        'TY1
        '
        Me.TY1.Location = New System.Drawing.Point(34, 45)
        Me.TY1.Name = "TY1"
        Me.TY1.Size = New System.Drawing.Size(47, 20)
        Me.TY1.TabIndex = 3
        '
        'LY1
        '
        Me.LY1.Location = New System.Drawing.Point(13, 48)
        Me.LY1.Name = "LY1"
        Me.LY1.Size = New System.Drawing.Size(12, 13)
        Me.LY1.TabIndex = 2
        Me.LY1.Text = "Y1"
        '
        'TX1
        '
        Me.TX1.Location = New System.Drawing.Point(34, 24)
        Me.TX1.Name = "TX1"
        Me.TX1.Size = New System.Drawing.Size(47, 20)
        Me.TX1.TabIndex = 1
        '
        'LX1
        '
        Me.LX1.Location = New System.Drawing.Point(13, 27)
        Me.LX1.Name = "LX1"
        Me.LX1.Size = New System.Drawing.Size(12, 13)
        Me.LX1.TabIndex = 0
        Me.LX1.Text = "X1"
        '
        'GrTipoObjeto
        '
        Me.GrTipoObjeto.Controls.Add(Me.TOrden)
        Me.GrTipoObjeto.Controls.Add(Me.LOrden)
        Me.GrTipoObjeto.Controls.Add(Me.LTipoObjeto)
        Me.GrTipoObjeto.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrTipoObjeto.Location = New System.Drawing.Point(3, 33)
        Me.GrTipoObjeto.Name = "GrTipoObjeto"
        Me.GrTipoObjeto.Size = New System.Drawing.Size(172, 48)
        Me.GrTipoObjeto.TabIndex = 52
        Me.GrTipoObjeto.Text = "Tipo de objeto"
        '
        'TOrden
        '
        Me.TOrden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TOrden.Location = New System.Drawing.Point(115, 23)
        Me.TOrden.Name = "TOrden"
        Me.TOrden.Size = New System.Drawing.Size(47, 20)
        Me.TOrden.TabIndex = 3
        '
        'LOrden
        '
        Me.LOrden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LOrden.Location = New System.Drawing.Point(83, 26)
        Me.LOrden.Name = "LOrden"
        Me.LOrden.Size = New System.Drawing.Size(30, 13)
        Me.LOrden.TabIndex = 2
        Me.LOrden.Text = "Orden"
        '
        'LTipoObjeto
        '
        Me.LTipoObjeto.Location = New System.Drawing.Point(11, 26)
        Me.LTipoObjeto.Name = "LTipoObjeto"
        Me.LTipoObjeto.Size = New System.Drawing.Size(8, 13)
        Me.LTipoObjeto.TabIndex = 1
        Me.LTipoObjeto.Text = ".."
        '
        'PanelTopPropiedades
        '
        Me.PanelTopPropiedades.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTopPropiedades.Controls.Add(Me.BPropiedadesGuardar)
        Me.PanelTopPropiedades.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopPropiedades.Location = New System.Drawing.Point(3, 3)
        Me.PanelTopPropiedades.Name = "PanelTopPropiedades"
        Me.PanelTopPropiedades.Size = New System.Drawing.Size(172, 30)
        Me.PanelTopPropiedades.TabIndex = 0
        '
        'BPropiedadesGuardar
        '
        Me.BPropiedadesGuardar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPropiedadesGuardar.ImageOptions.Image = CType(resources.GetObject("BPropiedadesGuardar.ImageOptions.Image"), System.Drawing.Image)
        Me.BPropiedadesGuardar.Location = New System.Drawing.Point(3, 3)
        Me.BPropiedadesGuardar.Name = "BPropiedadesGuardar"
        Me.BPropiedadesGuardar.Size = New System.Drawing.Size(166, 23)
        Me.BPropiedadesGuardar.TabIndex = 0
        Me.BPropiedadesGuardar.Text = "(F3) Guardar cambios"
        Me.BPropiedadesGuardar.Visible = False
        '
        'GrOtrosDatos
        '
        Me.GrOtrosDatos.Controls.Add(Me.TVariable)
        Me.GrOtrosDatos.Controls.Add(Me.LabelControl10)
        Me.GrOtrosDatos.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GrOtrosDatos.Location = New System.Drawing.Point(3, 707)
        Me.GrOtrosDatos.Name = "GrOtrosDatos"
        Me.GrOtrosDatos.Size = New System.Drawing.Size(172, 50)
        Me.GrOtrosDatos.TabIndex = 56
        Me.GrOtrosDatos.Text = "Otros datos"
        '
        'TVariable
        '
        Me.TVariable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVariable.Location = New System.Drawing.Point(67, 24)
        Me.TVariable.Name = "TVariable"
        Me.TVariable.Size = New System.Drawing.Size(95, 20)
        Me.TVariable.TabIndex = 5
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(15, 27)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl10.TabIndex = 4
        Me.LabelControl10.Text = "Variable"
        '
        'CrearVistaAOtraBaseDeDatosMenuItem
        '
        Me.CrearVistaAOtraBaseDeDatosMenuItem.Name = "CrearVistaAOtraBaseDeDatosMenuItem"
        Me.CrearVistaAOtraBaseDeDatosMenuItem.Size = New System.Drawing.Size(294, 22)
        Me.CrearVistaAOtraBaseDeDatosMenuItem.Text = "Crear vistas a otra base de datos"
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1028, 843)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelIzq)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FMain"
        Me.Tag = "StrInformes"
        Me.Text = "STR Informes"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.PanelIzq.ResumeLayout(False)
        Me.PanelIzq.PerformLayout()
        CType(Me.PP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.PictY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrValor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrValor.ResumeLayout(False)
        CType(Me.TValor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrCondiciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrCondiciones.ResumeLayout(False)
        Me.GrCondiciones.PerformLayout()
        CType(Me.ChOmitirCero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChUltimaLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPrimeraTrasSaltoLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChPrimeraLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChDespuesSubseccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCopia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCondicion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrFormato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFormato.ResumeLayout(False)
        Me.GrFormato.PerformLayout()
        CType(Me.TEstilo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFormato.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TGrosor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrAlineacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrAlineacion.ResumeLayout(False)
        Me.GrAlineacion.PerformLayout()
        CType(Me.GrPosicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrPosicion.ResumeLayout(False)
        Me.GrPosicion.PerformLayout()
        CType(Me.TYmax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChNoIncrementarY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMultilinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChAjustar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TGiro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLongitud.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TIncrementoY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TY2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TX2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TY1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TX1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrTipoObjeto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTipoObjeto.ResumeLayout(False)
        Me.GrTipoObjeto.PerformLayout()
        CType(Me.TOrden.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopPropiedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopPropiedades.ResumeLayout(False)
        CType(Me.GrOtrosDatos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrOtrosDatos.ResumeLayout(False)
        Me.GrOtrosDatos.PerformLayout()
        CType(Me.TVariable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
