' Declares one part of a partial Windows Forms class: the controls of the FDoc form and the
' private and public fields it keeps between events. The control fields come first and are all
' Friend WithEvents: a toolbar of buttons, a split print button, text and combo hosts, a status
' strip of labels, two tab controls with their pages, text boxes, combo boxes, radio buttons,
' three StrGrid grids, a context menu, a timer and a lookup editor. The state fields follow: a
' StrT.Doc, a code and a date as strings, Boolean flags, data views, layout file names, printer
' settings and currency values. None of these fields has an initializer, so each starts at its
' type's default until code elsewhere in the class assigns it. Every Partial part of FDoc must sit
' in the StrTrazabilidad namespace for the parts to merge into one class sharing these fields.
Imports DorraLor

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FDoc
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend, so any code in the same assembly can reach it, and WithEvents,
    ''' so a method declared with a Handles clause naming the field is attached to that control's
    ''' events. Assigning a new object to the field moves those handlers from the old object to the
    ''' new one, and setting it to Nothing leaves none attached.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    ''' <summary>
    ''' ToolStripButton items derive from Component, not Control, so they have no window handle of
    ''' their own. The ToolStrip that holds them positions them and raises their Click events.
    ''' </summary>
    Friend WithEvents TSB_Grabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictIzquierda As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents GrDatosPrincipales As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TabPage appears only once it is in some TabControl's TabPages collection. Declaring these
    ''' fields alone puts no page on screen.
    ''' </summary>
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabCabecera As System.Windows.Forms.TabPage
    Friend WithEvents TabLineas As System.Windows.Forms.TabPage
    Friend WithEvents TabResumen As System.Windows.Forms.TabPage
    Friend WithEvents TabDetalle As System.Windows.Forms.TabPage
    Friend WithEvents TabObservaciones As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TabObs is a TabControl separate from TabC with its own selected page, so changing the page
    ''' in one does not change the other.
    ''' </summary>
    Friend WithEvents TabObs As System.Windows.Forms.TabControl
    Friend WithEvents TabObsExternas As System.Windows.Forms.TabPage
    Friend WithEvents TObsExt As System.Windows.Forms.TextBox
    Friend WithEvents TabObsInternas As System.Windows.Forms.TabPage
    Friend WithEvents TObsInt As System.Windows.Forms.TextBox
    Friend WithEvents GrTercero As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LId As System.Windows.Forms.Label
    Friend WithEvents LNRegistrosTercero As System.Windows.Forms.Label
    Friend WithEvents LLTercero As System.Windows.Forms.Label
    Friend WithEvents LTerceroNombre As System.Windows.Forms.Label
    Friend WithEvents LTercero As System.Windows.Forms.Label
    Friend WithEvents TTercero As System.Windows.Forms.TextBox
    Friend WithEvents LFecha As System.Windows.Forms.Label
    Friend WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents LLFecha As System.Windows.Forms.Label
    Friend WithEvents LNRegistrosCentro As System.Windows.Forms.Label
    Friend WithEvents LLCentro As System.Windows.Forms.Label
    Friend WithEvents LCentroNombre As System.Windows.Forms.Label
    Friend WithEvents LTipoTercero As System.Windows.Forms.Label
    Friend WithEvents TCentro As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The StrControles namespace is written out in full on these three grid declarations, so
    ''' unlike SL_CentroCoste they do not depend on the DorraLor import.
    ''' </summary>
    Friend WithEvents StrGrLineas As StrControles.StrGrid
    Friend WithEvents StrGrResumen As StrControles.StrGrid
    Friend WithEvents StrGrDetalle As StrControles.StrGrid
    Friend WithEvents BTercero As System.Windows.Forms.Button
    Friend WithEvents BFecha As System.Windows.Forms.Button
    Friend WithEvents BCentro As System.Windows.Forms.Button
    Friend WithEvents LCentro As System.Windows.Forms.Label
    Friend WithEvents TReferencia As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LReferencia As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox.Text is always a String, so any numeric or date use of these values needs an
    ''' explicit conversion that can fail on text that is not a valid number or date.
    ''' </summary>
    Friend WithEvents TNumero As System.Windows.Forms.TextBox
    Friend WithEvents TSerie As System.Windows.Forms.TextBox
    Friend WithEvents TEjercicio As System.Windows.Forms.TextBox
    Friend WithEvents TDelegacion As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GrCondiciones As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TProntoPago As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TDto3 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TDto2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TDto1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' For these ComboBox fields, SelectedIndex is -1 while nothing is selected. SelectedValue
    ''' depends on ValueMember being set when a DataSource is bound, and is Nothing while nothing is
    ''' selected.
    ''' </summary>
    Friend WithEvents CoTarifa As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GrVarios As System.Windows.Forms.GroupBox
    Friend WithEvents CoMoneda As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CoTipoOperacion As System.Windows.Forms.ComboBox
    Friend WithEvents CoAgente As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CoFormaPago As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GrTransportista As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Radio buttons check exclusively only within one parent container. Checking RaTransportista
    ''' clears RaRepartidor only if both have the same parent, otherwise both can be checked at
    ''' once.
    ''' </summary>
    Friend WithEvents RaTransportista As System.Windows.Forms.RadioButton
    Friend WithEvents CoTransportista As System.Windows.Forms.ComboBox
    Friend WithEvents CoRepartidor As System.Windows.Forms.ComboBox
    Friend WithEvents RaRepartidor As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents LIva As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LIrpf As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TTotalCajas As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TTotalPalets As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents LBase As System.Windows.Forms.Label
    Friend WithEvents TTotalBultos As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LTotal As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents LRe As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ToolStripSplitButton raises ButtonClick for its main part and DropDownItemClicked for an
    ''' entry chosen from its drop-down. A handler meant only for the main part therefore belongs on
    ''' ButtonClick.
    ''' </summary>
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VistaPreviaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresoraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ModificarFormatoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_BloqueoAbierto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' A ToolStripTextBox or ToolStripComboBox wraps a real control, reached through its TextBox or
    ''' ComboBox property when members of the hosted control are needed.
    ''' </summary>
    Friend WithEvents TST_FormatoImpresion As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents TSB_BloqueoCerrado As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSL_Estado As System.Windows.Forms.ToolStripLabel
    ''' <summary>
    ''' CoEstado is a ToolStripComboBox, so it exposes Items and SelectedIndex like a ComboBox, but
    ''' it is a ToolStripItem and cannot be placed on an ordinary container.
    ''' </summary>
    Friend WithEvents CoEstado As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TImpTte As System.Windows.Forms.TextBox
    Friend WithEvents TObsTransporte As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChAplicarTasas As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' ToolStripStatusLabel holds only text, so any amount shown here must be turned into a String
    ''' first, and the label keeps no numeric value to read back.
    ''' </summary>
    Friend WithEvents TSL_InfoError As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TRappel As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' The status labels come in pairs, each plain ToolStripStatusLabel followed by a TSL_ label.
    ''' Text goes onto each label separately, so writing one label of a pair leaves the other
    ''' unchanged.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL_Base As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL_Irpf As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL_Iva As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL_Re As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel9 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSL_Total As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TTotalKgs As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TTotalUds As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TRutaOrden As System.Windows.Forms.TextBox
    Friend WithEvents CoRuta As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents TMatricula As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TabPreparacion As System.Windows.Forms.TabPage
    Friend WithEvents TObsPrep As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TabTransporte As System.Windows.Forms.TabPage
    Friend WithEvents GrRepartidor As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GrRepartidorComision As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents CoVehiculo As System.Windows.Forms.ComboBox
    Friend WithEvents CoComercialInterno As System.Windows.Forms.ComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents CoAgente3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents CoAgente2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LFechaDiaSemana As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CoBusquedaArticulos As System.Windows.Forms.ComboBox
    Friend WithEvents TSB_Calcular As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Credito As System.Windows.Forms.ToolStripButton
    Friend WithEvents SepRiesgo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_Riesgo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SepImportarAlb As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsbImportarAlb As System.Windows.Forms.ToolStripButton
    Friend WithEvents LUltPrecio As System.Windows.Forms.Label
    Friend WithEvents BUltimosPrecios As System.Windows.Forms.Button
    ''' <summary>
    ''' A ContextMenuStrip shows nothing until Show is called or it is assigned to a control's
    ''' ContextMenuStrip property. Its menu items then raise Click like any other ToolStripMenuItem.
    ''' </summary>
    Friend WithEvents ContextMenuUltimosPrecios As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents UltimosPreciosClienteCentroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltimosPreciosClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UltimosPreciosArticuloMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VisualizarUltimoPrecioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinActivarBusquedaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LBloqueado As System.Windows.Forms.Label
    Friend WithEvents BGenerarLineas As System.Windows.Forms.Button
    Friend WithEvents BVinculosArticulo As System.Windows.Forms.Button
    Friend WithEvents TSB_NuevoDocCentro As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChListaArtTarifa As System.Windows.Forms.CheckBox
    Friend WithEvents ChSoloArtTarifa As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, and only while Enabled is True.
    ''' Tick handlers can therefore touch the form's controls directly without Invoke.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PanelTerceroInterno As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TIdSubclaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents TIdClaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents TSubclaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents TClaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents TTipoIrpf As System.Windows.Forms.TextBox
    Friend WithEvents BTransportista As System.Windows.Forms.Button
    Friend WithEvents ChNoFacturable As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CoCentroCoste2 and CoCentroCoste3 are standard ComboBox fields, while SL_CentroCoste below
    ''' uses the StrSearchLookupEdit type. The two kinds of control are declared separately and
    ''' share no member here.
    ''' </summary>
    Friend WithEvents CoCentroCoste3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents CoCentroCoste2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' This type is not qualified and resolves through the Imports DorraLor at the top of the file.
    ''' Removing that import breaks this declaration.
    ''' </summary>
    Friend WithEvents SL_CentroCoste As StrSearchLookupEdit

    ''' <summary>
    ''' The __Vinculos type is named as it stands. The field is Private and starts as Nothing until
    ''' assigned.
    ''' </summary>
    Private _Vinculos As __Vinculos
    ''' <summary>
    ''' The z_ fields are Public rather than Friend, so code outside this assembly holding an FDoc
    ''' reference can read or replace them directly. z_Doc starts as Nothing.
    ''' </summary>
    Public z_Doc As StrT.Doc
    ''' <summary>
    ''' z_CodTercero and z_Fecha are Strings that start as Nothing. A date kept as text needs
    ''' parsing before any date arithmetic.
    ''' </summary>
    Public z_CodTercero As String
    Public z_Fecha As String
    ''' <summary>
    ''' This Integer starts at 0 until assigned.
    ''' </summary>
    Private _DocMilisegBusqueda As Integer
    ''' <summary>
    ''' Like every Boolean field below it, this starts as False until the class sets it.
    ''' </summary>
    Private _FormularioIniciado As Boolean
    ''' <summary>
    ''' Both DataView fields start as Nothing. A DataView filters and sorts the rows of its
    ''' DataTable without copying them, so an edit made through a view changes the underlying table.
    ''' </summary>
    Private _DV_Terceros As DataView
    Private _DV_Articulos As DataView
    ''' <summary>
    ''' The three layout file name fields are separate Strings, one each for the lines, summary and
    ''' detail grids, and start as Nothing.
    ''' </summary>
    Private _ArchivoLayoutLineas As String
    Private _ArchivoLayoutResumen As String
    Private _ArchivoLayoutDetalle As String
    Private _NombreTipoDocumento As String
    Private _EsCompra As Boolean
    Private _Bloqueado As Boolean
    ''' <summary>
    ''' _Impresora starts as Nothing, so any member access on it before it is assigned throws
    ''' NullReferenceException.
    ''' </summary>
    Private _Impresora As System.Drawing.Printing.PrinterSettings
    Private _HayCambios As Boolean
    Private _Rellenando As Boolean

    ''' <summary>
    ''' _CambioEur is a Double starting at 0.0. Double division by zero yields Infinity or NaN
    ''' rather than throwing, so a zero here does not stop a calculation.
    ''' </summary>
    Private _CambioEur As Double
    ''' <summary>
    ''' _FormatoMon and _EstadoDefecto are Strings that start as Nothing.
    ''' </summary>
    Private _FormatoMon As String
    Private _EstadoDefecto As String
    ''' <summary>
    ''' Both Boolean flags start as False.
    ''' </summary>
    Private _HayGeneracionLineas As Boolean
    Private _ComprobarSiExisteDoc As Boolean
    ''' <summary>
    ''' _FechaKey is a Date and starts at Date.MinValue, unlike z_Fecha, which holds a date as text.
    ''' No declaration links the two.
    ''' </summary>
    Private _FechaKey As Date

End Class
End Namespace
