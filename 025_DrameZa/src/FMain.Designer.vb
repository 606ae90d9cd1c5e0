<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FMain
  Inherits System.Windows.Forms.Form

  Private Infor As __Informe
  Private _SeccionActual As Integer
  Private _db As SW.__DB
  Private X3 As Double
  Private Y3 As Double
  Private X3st As Single
  Private Y3st As Single
  Private X4st As Single
  Private Y4st As Single
  Private Accion As String
  Private _UltimoObjeto As Integer
  Private _IndiceUltimoObjeto As Integer
  Private EstoySobrePunto As String
  Private DibujarTodo As Boolean
  Private DibujarLinea As Boolean
  Private DibujarRectangulo As Boolean
  Private Imagen As System.Drawing.Bitmap
  Private ImagenX As System.Drawing.Bitmap
  Private ImagenY As System.Drawing.Bitmap
  Private ShiftPresionado As Boolean
  Private DpiX As Double
  Private DpiY As Double
  Private _InformeInicial As String
  Private _haySeleccion As Boolean
  Private _recursos As __Recursos
  Private _ob As ObjetoSeleccionable

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
  Friend WithEvents MeInforme As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents MeInformeNuevo As ToolStripMenuItem
  Friend WithEvents MeInformeAbrir As ToolStripMenuItem
  Friend WithEvents MeInformeCerrar As ToolStripMenuItem
  Friend WithEvents MeInformeBarra0 As ToolStripSeparator
  Friend WithEvents MeBorrarInforme As ToolStripMenuItem
  Friend WithEvents MeInformeBarra1 As ToolStripSeparator
  Friend WithEvents MeInformeProp As ToolStripMenuItem
  Friend WithEvents MeInformeVista As ToolStripMenuItem
  Friend WithEvents MeImprimir As ToolStripMenuItem
  Friend WithEvents MeImportar As ToolStripMenuItem
  Friend WithEvents MeExportar As ToolStripMenuItem
  Friend WithEvents MeClonar As ToolStripMenuItem
  Friend WithEvents MeCambiarCodigo As ToolStripMenuItem
  Friend WithEvents MeInformeBarra2 As ToolStripSeparator
  Friend WithEvents MeImpresora As ToolStripMenuItem
  Friend WithEvents MeInformeConfig As ToolStripMenuItem
  Friend WithEvents MeImprimirBuffer As ToolStripMenuItem
  Friend WithEvents MeInformeBarra3 As ToolStripSeparator
  Friend WithEvents MeInformeSalir As ToolStripMenuItem
  Friend WithEvents MeEdicion As ToolStripMenuItem
  Friend WithEvents MeEdCopiar As ToolStripMenuItem
  Friend WithEvents MeEdPegar As ToolStripMenuItem
  Friend WithEvents MeEdBarra1 As ToolStripSeparator
  Friend WithEvents MeEdEstilos As ToolStripMenuItem
  Friend WithEvents MeEdEstilosInf As ToolStripMenuItem
  Friend WithEvents MeDatos As ToolStripMenuItem
  Friend WithEvents MeDatosOrigen As ToolStripMenuItem
  Friend WithEvents MeDatosTablas As ToolStripMenuItem
  Friend WithEvents MeSecciones As ToolStripMenuItem
  Friend WithEvents MeSeccNueva As ToolStripMenuItem
  Friend WithEvents MeSeccSeleccionar As ToolStripMenuItem
  Friend WithEvents MeSeccBarra1 As ToolStripSeparator
  Friend WithEvents MeSeccActual As ToolStripMenuItem
  Friend WithEvents MeSeccPropiedades As ToolStripMenuItem
  Friend WithEvents MeSeccBorrar As ToolStripMenuItem
  Friend WithEvents MeObjNuevos As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_0 As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_1 As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_2 As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_3 As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_4 As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_5 As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_6 As ToolStripMenuItem
  Friend WithEvents _MeObjNuevo_7 As ToolStripMenuItem
  Friend WithEvents MeObjLista As ToolStripMenuItem
  Friend WithEvents MeObjSeleccion As ToolStripMenuItem
  Friend WithEvents MeObjPropiedades As ToolStripMenuItem
  Friend WithEvents MeDesplazar As ToolStripMenuItem
  Friend WithEvents MeBarraObj As ToolStripSeparator
  Friend WithEvents MeObjBorrar As ToolStripMenuItem
  Friend WithEvents MeAyudas As ToolStripMenuItem
  Friend WithEvents MeAyuda As ToolStripMenuItem
  Friend WithEvents MeAcercaDe As ToolStripMenuItem
  Friend WithEvents PanelTop As System.Windows.Forms.Panel
  Friend WithEvents BPegar As System.Windows.Forms.Button
  Friend WithEvents BCopiar As System.Windows.Forms.Button
  Friend WithEvents BInformeAbrir As System.Windows.Forms.Button
  Friend WithEvents BInformeNuevo As System.Windows.Forms.Button
  Friend WithEvents BInformeVariables As System.Windows.Forms.Button
  Friend WithEvents BInformePropiedades As System.Windows.Forms.Button
  Friend WithEvents BInformeImprimir As System.Windows.Forms.Button
  Friend WithEvents BInformeTablas As System.Windows.Forms.Button
  Friend WithEvents BInformeVistaPrevia As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents ShInforme As System.Windows.Forms.Label
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents StatusInforme As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents PanelIzq As System.Windows.Forms.Panel
  Friend WithEvents BObjSql As System.Windows.Forms.Button
  Friend WithEvents BDibujarTodo As System.Windows.Forms.Button
  Friend WithEvents BDibujarActual As System.Windows.Forms.Button
  Friend WithEvents BObjPagina As System.Windows.Forms.Button
  Friend WithEvents BObjCampo As System.Windows.Forms.Button
  Friend WithEvents BObjTexto As System.Windows.Forms.Button
  Friend WithEvents BObjFecha As System.Windows.Forms.Button
  Friend WithEvents BObjImagen As System.Windows.Forms.Button
  Friend WithEvents BObjMarco As System.Windows.Forms.Button
  Friend WithEvents BObjLinea As System.Windows.Forms.Button
  Friend WithEvents StatusSeccion As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents StatusNombreSeccion As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents StatusObjeto As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents StatusCoordenadasObjeto As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents StatusX As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents StatusY As System.Windows.Forms.ToolStripStatusLabel
  Friend WithEvents BSeccionNueva As System.Windows.Forms.Button
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents BSeccionAbrir As System.Windows.Forms.Button
  Friend WithEvents BSeccionPropiedades As System.Windows.Forms.Button
  Friend WithEvents BSeccionFlechaDer As System.Windows.Forms.Button
  Friend WithEvents BSeccionFlechaIzq As System.Windows.Forms.Button
  Friend WithEvents Shape1 As System.Windows.Forms.Label
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents ChVerFormatos As System.Windows.Forms.CheckBox
  Friend WithEvents PP1 As PictureBox
  Friend WithEvents PictX As PictureBox
  Friend WithEvents Panel1 As Panel
  Friend WithEvents PictY As PictureBox
  Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
  Friend WithEvents ExportarXmlMenuItem As ToolStripMenuItem
  Friend WithEvents ImportarXMLMenuItem As ToolStripMenuItem
  Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
  Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
  Friend WithEvents ExportarXMLActualMenuItem As ToolStripMenuItem
  Friend WithEvents ExportarXMLTodosLosInformesMenuItem As ToolStripMenuItem
  Friend WithEvents GenerarPDFMenuItem As ToolStripMenuItem
  Friend WithEvents EnviarPorEmailMenuItem As ToolStripMenuItem
  Friend WithEvents ChVerOrden As CheckBox
  Friend WithEvents LVer As DevExpress.XtraEditors.LabelControl
  Friend WithEvents SelCambiarOrdenMenuItem As ToolStripMenuItem
  Friend WithEvents SelCambiarColorMenuItem As ToolStripMenuItem
  Friend WithEvents SelCambiarColorRellenoMenuItem As ToolStripMenuItem
  Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
  Friend WithEvents SplitC As DevExpress.XtraEditors.SplitContainerControl
  Friend WithEvents PanelTopPropiedades As DevExpress.XtraEditors.PanelControl
  Friend WithEvents BPropiedadesGuardar As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents GrPosicion As DevExpress.XtraEditors.GroupControl
  Friend WithEvents TY1 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LY1 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TX1 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LX1 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TY2 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TX2 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LX2 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TIncrementoY As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents GrAlineacion As DevExpress.XtraEditors.GroupControl
  Friend WithEvents TLongitud As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TGiro As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LGiro As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents ChAjustar As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents GrTipoObjeto As DevExpress.XtraEditors.GroupControl
  Friend WithEvents LTipoObjeto As DevExpress.XtraEditors.LabelControl
  Friend WithEvents ChNoIncrementarY As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ChMultilinea As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents TOrden As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LOrden As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LAlineacion As DevExpress.XtraEditors.LabelControl
  Friend WithEvents GrFormato As DevExpress.XtraEditors.GroupControl
  Friend WithEvents LColor As DevExpress.XtraEditors.LabelControl
  Friend WithEvents LRelleno As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TEstilo As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TGrosor As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents GrCondiciones As DevExpress.XtraEditors.GroupControl
  Friend WithEvents TCopia As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TCondicion As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents ChDespuesSubseccion As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ChPrimeraLinea As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ChPrimeraTrasSaltoLinea As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents ChUltimaLinea As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents GrOtrosDatos As DevExpress.XtraEditors.GroupControl
  Friend WithEvents TVariable As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents TFormato As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents GrValor As DevExpress.XtraEditors.GroupControl
  Friend WithEvents TValor As DevExpress.XtraEditors.MemoEdit
  Friend WithEvents ChOmitirCero As DevExpress.XtraEditors.CheckEdit
  Friend WithEvents TYmax As DevExpress.XtraEditors.TextEdit
  Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
  Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
  Friend WithEvents UtilidadesMenuItem As ToolStripMenuItem
  Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
  Friend WithEvents ComprobarEstructuraMenuItem As ToolStripMenuItem
  Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
  Friend WithEvents DesactivarInfoControlesMenuItem As ToolStripMenuItem
  Friend WithEvents CrearVistaAOtraBaseDeDatosMenuItem As ToolStripMenuItem
End Class
