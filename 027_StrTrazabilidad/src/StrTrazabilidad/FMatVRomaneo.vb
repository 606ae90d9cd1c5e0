' Declares the controls of a Windows Forms window as assembly-wide WithEvents fields. The controls
' are a menu strip with many menu items and separators, a tool strip with buttons, a label and a
' progress bar, and a tab control with two tab pages. There are also group boxes of labelled text
' boxes, buttons and combo boxes, a panel, a tool tip, and a DevExpress XtraGrid control with a
' grid view. Every control field from MenuStrip1 to MaestroDeLíneasDePartidasMenuItem is
' WithEvents, so a handler declared with a Handles clause follows whatever object the field refers
' to at the moment. Five private fields at the end hold per-form state: two strings, a Boolean and
' two references of external types, starting as Nothing or False.
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMatVRomaneo
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, assigning a different MenuStrip to this field detaches Handles-clause
    ''' handlers from the old instance and attaches them to the new one; the same holds for each
    ''' control field below, so replacing a control at run time keeps its handlers wired only if it
    ''' goes through the field.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem is not a Control, so this and the other menu item fields appear on screen
    ''' only while they sit in the Items or DropDownItems collection of a MenuStrip, ToolStrip or
    ''' another menu item.
    ''' </summary>
    Friend WithEvents RehacerListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirListaActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators carry no events of interest; they are declared WithEvents like the other fields,
    ''' which costs nothing unless a handler names them.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContadoresMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesACStrInformesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefinirListadosPantallaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnularSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The TSB_ buttons, ToolStripLabel1 and BarraProgreso are ToolStripItem types, so they show
    ''' only when hosted in a ToolStrip's Items collection, such as this one's.
    ''' </summary>
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A TabControl shows one TabPage at a time; TabFiltros and TabChecks display only once added
    ''' to its TabPages collection, and controls on a hidden page still exist and keep their values.
    ''' </summary>
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabFiltros As System.Windows.Forms.TabPage
    ''' <summary>
    ''' GroupBox fields such as this one only frame and group child controls; their Text is the
    ''' caption and they hold no data of their own.
    ''' </summary>
    Friend WithEvents GrProveedor As System.Windows.Forms.GroupBox
    Friend WithEvents LCentro As System.Windows.Forms.Label
    ''' <summary>
    ''' Filter inputs here and below are declared as a TextBox followed by or next to a Button with
    ''' the same suffix (TCentro and BCentro, TTipo and BTipo, TRaza and BRaza, and so on).
    ''' </summary>
    Friend WithEvents TCentro As System.Windows.Forms.TextBox
    Friend WithEvents BCentro As System.Windows.Forms.Button
    Friend WithEvents BTercero As System.Windows.Forms.Button
    Friend WithEvents BTipo As System.Windows.Forms.Button
    Friend WithEvents TTipo As System.Windows.Forms.TextBox
    Friend WithEvents LTipo As System.Windows.Forms.Label
    Friend WithEvents l_l_7 As System.Windows.Forms.Label
    Friend WithEvents l_l_2 As System.Windows.Forms.Label
    Friend WithEvents l_l_5 As System.Windows.Forms.Label
    Friend WithEvents GrSituacion As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' For these ComboBox filters SelectedIndex is -1 and SelectedItem is Nothing while no entry is
    ''' chosen, so code reading them has to handle that case before using the selection.
    ''' </summary>
    Friend WithEvents CoAnulacion As System.Windows.Forms.ComboBox
    Friend WithEvents CoExportado As System.Windows.Forms.ComboBox
    Friend WithEvents CoEstado As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LRecibido As System.Windows.Forms.Label
    Friend WithEvents GrFechaNacimiento As System.Windows.Forms.GroupBox
    Friend WithEvents BFechaNacHasta As System.Windows.Forms.Button
    Friend WithEvents BFechaNacDesde As System.Windows.Forms.Button
    ''' <summary>
    ''' Date bounds are plain TextBox fields, so their Text property is a String that must be parsed
    ''' before it can be compared as a date; any text can be typed into them.
    ''' </summary>
    Friend WithEvents TFechaNacHasta As System.Windows.Forms.TextBox
    Friend WithEvents TFechaNacDesde As System.Windows.Forms.TextBox
    Friend WithEvents LFecha_2 As System.Windows.Forms.Label
    Friend WithEvents LFecha_3 As System.Windows.Forms.Label
    Friend WithEvents GrFechaMatanza As System.Windows.Forms.GroupBox
    Friend WithEvents BFechaHasta As System.Windows.Forms.Button
    Friend WithEvents TFechaHasta As System.Windows.Forms.TextBox
    Friend WithEvents TFechaDesde As System.Windows.Forms.TextBox
    Friend WithEvents BFechaDesde As System.Windows.Forms.Button
    Friend WithEvents LFecha_0 As System.Windows.Forms.Label
    Friend WithEvents LFecha_1 As System.Windows.Forms.Label
    Friend WithEvents GrPrincipal As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TId and the text boxes after it give free text inputs; their Text is a String even where the
    ''' content looks numeric, so numeric use needs a conversion that can fail on non-digit input.
    ''' </summary>
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents LExpedientes As System.Windows.Forms.Label
    Friend WithEvents TNumero As System.Windows.Forms.TextBox
    Friend WithEvents TSerie As System.Windows.Forms.TextBox
    Friend WithEvents TEjercicio As System.Windows.Forms.TextBox
    Friend WithEvents TDelega As System.Windows.Forms.TextBox
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GrElementos As System.Windows.Forms.GroupBox
    Friend WithEvents TIdElem As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TCrotal2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TCrotal As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TRaza As System.Windows.Forms.TextBox
    Friend WithEvents BRaza As System.Windows.Forms.Button
    Friend WithEvents TSexo As System.Windows.Forms.TextBox
    Friend WithEvents BSexo As System.Windows.Forms.Button
    Friend WithEvents BArticulo As System.Windows.Forms.Button
    Friend WithEvents TArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TOrdenMatanza As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BPaisCrianza As System.Windows.Forms.Button
    Friend WithEvents TPaisCrianza As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BPaisOrigen As System.Windows.Forms.Button
    Friend WithEvents TPaisOrigen As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' The three precinto text boxes are numbered 1 to 3, matching the three
    ''' SeleccionCambiarPrecinto menu item fields declared further down.
    ''' </summary>
    Friend WithEvents TPrecinto3 As System.Windows.Forms.TextBox
    Friend WithEvents LPrecinto3 As System.Windows.Forms.Label
    Friend WithEvents TPrecinto2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TPrecinto1 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarPesoBrutoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ComprobarPesosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerTrazabilidadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularClasificaciónDelÚltimoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CambiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionCambiarPrecinto3MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ValorDeCampoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EdicionDeRegistrosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdicionPreciosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TodosLosCamposToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionResultadoAnalisisMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TResultadoAnalisis As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TClasificacionInterna As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TClasificacion As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LInfoProceso As System.Windows.Forms.Label
    Friend WithEvents MarcarComoAPTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MarcarComoNOAPTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MarcarBajaAntemortemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrChecks As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' CoCheck1 to CoCheck10 are ComboBoxes, each declared beside a Label with the same number,
    ''' LCheck1 to LCheck10; a change to how one check is read usually applies to all ten pairs.
    ''' </summary>
    Friend WithEvents CoCheck1 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck1 As System.Windows.Forms.Label
    Friend WithEvents TabChecks As System.Windows.Forms.TabPage
    Friend WithEvents CoCheck10 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck10 As System.Windows.Forms.Label
    Friend WithEvents CoCheck9 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck9 As System.Windows.Forms.Label
    Friend WithEvents CoCheck8 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck8 As System.Windows.Forms.Label
    Friend WithEvents CoCheck7 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck7 As System.Windows.Forms.Label
    Friend WithEvents CoCheck6 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck6 As System.Windows.Forms.Label
    Friend WithEvents CoCheck5 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck5 As System.Windows.Forms.Label
    Friend WithEvents CoCheck4 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck4 As System.Windows.Forms.Label
    Friend WithEvents CoCheck3 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck3 As System.Windows.Forms.Label
    Friend WithEvents CoCheck2 As System.Windows.Forms.ComboBox
    Friend WithEvents LCheck2 As System.Windows.Forms.Label
    Friend WithEvents TClasificacionInternaTeorica As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ToolTip is a component, not a control: it is never placed on the form and attaches hint text
    ''' to other controls through SetToolTip.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TMarcaPelo As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TNumeroPelo As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents PanelInferior As System.Windows.Forms.Panel
    ''' <summary>
    ''' CoLista, like the other combo boxes, raises SelectedIndexChanged when its selection is set
    ''' from code as well as by the user, so handlers on it run during programmatic filling too.
    ''' </summary>
    Friend WithEvents CoLista As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents LNRegistros As System.Windows.Forms.Label
    ''' <summary>
    ''' GridControl1 displays data only through a view; GridView1 is the XtraGrid tabular view type,
    ''' and it shows rows only while it is the grid control's MainView or a level view of it.
    ''' </summary>
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CoTipoPartida As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CalculoPreciosVentaMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ToolStripProgressBar throws ArgumentOutOfRangeException if Value is set outside the
    ''' Minimum to Maximum range, so progress updates have to stay within those bounds.
    ''' </summary>
    Friend WithEvents BarraProgreso As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TrazabilidadExpedicionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGanadero As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents SeleccionHigadoNoApto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionObsHigados As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionCambiarPrecinto1MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionCambiarPrecinto2MenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionDesplazarPrecintosMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' TSB_EditarPrecios and TSB_ConfirmarCambios are ToolStripButtons; their Enabled and Visible
    ''' state is independent of the menu items with related names.
    ''' </summary>
    Friend WithEvents TSB_EditarPrecios As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_ConfirmarCambios As System.Windows.Forms.ToolStripButton
    Friend WithEvents CoFiltroTerceros As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents AplicarPrecioCompraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TablaEvdebexPreciosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AplicarArticuloCompraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DefinicionPreciosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncrementarPrecioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The partida range follows the same TextBox and Button pairing as the date ranges, with Desde
    ''' and Hasta fields for each end.
    ''' </summary>
    Friend WithEvents BPartidaHasta As System.Windows.Forms.Button
    Friend WithEvents TPartidaHasta As System.Windows.Forms.TextBox
    Friend WithEvents TPartidaDesde As System.Windows.Forms.TextBox
    Friend WithEvents BPartidaDesde As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TMatadero As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualAnalizarPrecioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MaestroDeLíneasDePartidasMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Private String field that starts as Nothing; only members of FMatVRomaneo can read or set
    ''' it, as with _UltimoFiltro.
    ''' </summary>
    Private _UltimaSql As String
    Private _UltimoFiltro As String
    ''' <summary>
    ''' Boolean field that starts as False and stays False until some member of this class sets it.
    ''' </summary>
    Private _FormCargado As Boolean
    ''' <summary>
    ''' This field and _StrGrid are references to external types that start as Nothing; calling a
    ''' member through either before it is assigned raises a NullReferenceException.
    ''' </summary>
    Private _Eventos As SW.Form.__Eventos
    Private _StrGrid As DorraLor.XtraGridManager
End Class
End Namespace
