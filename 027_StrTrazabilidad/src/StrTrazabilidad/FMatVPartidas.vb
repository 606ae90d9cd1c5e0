' Declares the controls and a few private state fields of a Windows Forms window: a tool strip
' with buttons, a menu bar with nested menu items and separators, two tab controls, and group
' boxes that pair text boxes with buttons, labels and combo boxes. Almost every control field is
' declared Friend WithEvents, so event handlers can attach to it through Handles clauses and other
' code in the same assembly can reach it directly. The five private fields at the end hold two
' strings, a Boolean, an events object and a grid manager. None of them is initialized here, so
' each starts at its type default until assigned. Partial lets these declarations combine with any
' other Partial declaration of FMatVPartidas in this namespace into one class.
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMatVPartidas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring a field WithEvents changes how assignment works. Each time a new instance is
    ''' assigned, handlers bound through Handles are removed from the old instance and attached to
    ''' the new one. To keep those handlers working, replace a control by assigning to this field
    ''' rather than to a local copy. A declaration by itself creates nothing and places nothing on
    ''' the form: each control stays Nothing until it is instantiated and added to a container's
    ''' Controls or Items collection.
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
    ''' Each menu item field declared here stays inert until it is added to the DropDownItems of a
    ''' parent item or to the menu strip's Items. Nesting follows from that containment, not from
    ''' the order of these declarations.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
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
    ''' <summary>
    ''' An item is reachable in the UI only through the item that contains it. If a parent item is
    ''' hidden or disabled, its sub-items become unreachable as well, whatever their own Enabled or
    ''' Visible values are.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdCabeceraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdLineasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EdResumenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualConformarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualDesconformarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListaDeElementosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConformarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionImprimirMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportarSeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpcionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A TabPage shows only after it is added to a TabControl's TabPages collection. Filter
    ''' controls placed on a page are hidden while another page is selected, but they keep their
    ''' values.
    ''' </summary>
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabFiltros As System.Windows.Forms.TabPage
    Friend WithEvents GrProveedor As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each text box is paired with a button in the same group box. A handler for the button's
    ''' Click event can reach the text box directly through the Friend field.
    ''' </summary>
    Friend WithEvents TCentro As System.Windows.Forms.TextBox
    Friend WithEvents BCentro As System.Windows.Forms.Button
    Friend WithEvents TTercero As System.Windows.Forms.TextBox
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
    ''' These combo boxes get no items from this declaration. Until items are added, SelectedIndex
    ''' reads -1 and SelectedItem reads Nothing, so code reading them has to allow for the empty
    ''' case.
    ''' </summary>
    Friend WithEvents CoAnulacion As System.Windows.Forms.ComboBox
    Friend WithEvents CoExportado As System.Windows.Forms.ComboBox
    Friend WithEvents CoEstado As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LRecibido As System.Windows.Forms.Label
    Friend WithEvents GrFechaCierre As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each date group pairs a lower-bound and an upper-bound text box with their buttons. Nothing
    ''' declared here constrains one bound relative to the other, or restricts the text to valid
    ''' dates.
    ''' </summary>
    Friend WithEvents BFechaCierreHasta As System.Windows.Forms.Button
    Friend WithEvents BFechaCierreDesde As System.Windows.Forms.Button
    Friend WithEvents TFechaCierreHasta As System.Windows.Forms.TextBox
    Friend WithEvents TFechaCierreDesde As System.Windows.Forms.TextBox
    Friend WithEvents LFecha_2 As System.Windows.Forms.Label
    Friend WithEvents LFecha_3 As System.Windows.Forms.Label
    Friend WithEvents GrFechaEntrega As System.Windows.Forms.GroupBox
    Friend WithEvents BFechaHasta As System.Windows.Forms.Button
    Friend WithEvents TFechaHasta As System.Windows.Forms.TextBox
    Friend WithEvents TFechaDesde As System.Windows.Forms.TextBox
    Friend WithEvents BFechaDesde As System.Windows.Forms.Button
    Friend WithEvents LFecha_0 As System.Windows.Forms.Label
    Friend WithEvents LFecha_1 As System.Windows.Forms.Label
    Friend WithEvents GrPrincipal As System.Windows.Forms.GroupBox
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents LExpedientes As System.Windows.Forms.Label
    Friend WithEvents TNumero As System.Windows.Forms.TextBox
    Friend WithEvents TSerie As System.Windows.Forms.TextBox
    Friend WithEvents TEjercicio As System.Windows.Forms.TextBox
    Friend WithEvents TDelega As System.Windows.Forms.TextBox
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImprimirListaActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LCentro As System.Windows.Forms.Label
    Friend WithEvents LTercero As System.Windows.Forms.Label
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents DesconformarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TExplotacion As System.Windows.Forms.TextBox
    Friend WithEvents BExplotacion As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GrExp As System.Windows.Forms.GroupBox
    Friend WithEvents BFechaExpHasta As System.Windows.Forms.Button
    Friend WithEvents BFechaExpDesde As System.Windows.Forms.Button
    Friend WithEvents TFechaExpHasta As System.Windows.Forms.TextBox
    Friend WithEvents TFechaExpDesde As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ActualComenzarMatanzaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Romaneo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ActualRomaneoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This is a second, separate TabControl with its own two pages. Selecting a page in it does
    ''' not change the page selected in TabC.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GalroriaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EnviarPorEmailMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerarExcelMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' The string starts as Nothing, not as an empty string. Code that reads it before the first
    ''' assignment must handle Nothing.
    ''' </summary>
    Private _UltimaSql As String
    Private _UltimoFiltro As String
    ''' <summary>
    ''' As a Boolean field it starts as False, so it stays False until code sets it explicitly.
    ''' </summary>
    Private _FormCargado As Boolean
    ''' <summary>
    ''' This field is not declared WithEvents, so Handles clauses cannot bind to events of this
    ''' object. It holds Nothing until an instance is assigned.
    ''' </summary>
    Private _Eventos As SW.Form.__Eventos
    ''' <summary>
    ''' It holds Nothing until assigned. Any member access before that assignment raises a
    ''' NullReferenceException.
    ''' </summary>
    Private _StrGrid As DorraLor.XtraGridManager
End Class
End Namespace
