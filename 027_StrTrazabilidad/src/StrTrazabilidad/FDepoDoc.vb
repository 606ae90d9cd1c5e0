' Declares the controls and form-level state of a Windows Forms window that filters documents and
' lists them in grids. The window has a menu strip and a toolbar that offer overlapping commands:
' rebuild, copy and print the list, edit, delete, reports, export and bulk selection changes. It
' has group boxes of text boxes, picker buttons, radio buttons and combo boxes, and a DevExpress
' tab control with a grid on each of two pages. Every control is declared WithEvents, so a Handles
' clause anywhere in this partial class can bind to its events without calling AddHandler.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid

Imports StrGeneradorArchivos.GeneraArchivos
Imports NorsaNia.ObjetosDX
Imports DorraLor.XtraGridManager


Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FDepoDoc
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend visibility lets any code in the same assembly reach these controls, not just this
    ''' form.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarPantallaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpresoraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerPesadasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConceptosAFacturarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirDocumentoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BorrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The toolbar buttons below sit beside menu items with matching names, so a change to one
    ''' command may need the same change in both places.
    ''' </summary>
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The toolbar has a "new" button, but none of the menu items declared here has a matching
    ''' name.
    ''' </summary>
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These five text boxes each pair with a label and hold one part of a document key.
    ''' </summary>
    Friend WithEvents TNumero As System.Windows.Forms.TextBox
    Friend WithEvents TSerie As System.Windows.Forms.TextBox
    Friend WithEvents TEjercicio As System.Windows.Forms.TextBox
    Friend WithEvents TDelegacion As System.Windows.Forms.TextBox
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LDelega As System.Windows.Forms.Label
    Friend WithEvents LEmpresa As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents BTipoMov As System.Windows.Forms.Button
    Friend WithEvents TTipoMov As System.Windows.Forms.TextBox
    Friend WithEvents TTipoDepo As System.Windows.Forms.TextBox
    Friend WithEvents BTipoDepo As System.Windows.Forms.Button
    ''' <summary>
    ''' Only one RadioButton can be checked at a time within the same parent container when
    ''' AutoCheck is on, so the three options act as one choice.
    ''' </summary>
    Friend WithEvents ODoc_2 As System.Windows.Forms.RadioButton
    Friend WithEvents ODoc_1 As System.Windows.Forms.RadioButton
    Friend WithEvents ODoc_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    Friend WithEvents CoFinalizados As System.Windows.Forms.ComboBox
    Friend WithEvents TEstado As System.Windows.Forms.TextBox
    Friend WithEvents BTercero As System.Windows.Forms.Button
    Friend WithEvents TTercero As System.Windows.Forms.TextBox
    Friend WithEvents BTipoTercero As System.Windows.Forms.Button
    Friend WithEvents TTipoTercero As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each TFecha text box pairs with the BFecha button and LFecha label that share its numeric
    ''' suffix; suffixes 0 and 1 are declared next to FrFechasProd, and 2 and 3 next to Frame4.
    ''' </summary>
    Friend WithEvents BFecha_3 As System.Windows.Forms.Button
    Friend WithEvents BFecha_2 As System.Windows.Forms.Button
    Friend WithEvents TFecha_3 As System.Windows.Forms.TextBox
    Friend WithEvents TFecha_2 As System.Windows.Forms.TextBox
    Friend WithEvents LFecha_2 As System.Windows.Forms.Label
    Friend WithEvents LFecha_3 As System.Windows.Forms.Label
    Friend WithEvents FrFechasProd As System.Windows.Forms.GroupBox
    Friend WithEvents BFecha_1 As System.Windows.Forms.Button
    Friend WithEvents BFecha_0 As System.Windows.Forms.Button
    Friend WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Friend WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Friend WithEvents LFecha_1 As System.Windows.Forms.Label
    Friend WithEvents LFecha_0 As System.Windows.Forms.Label
    Friend WithEvents TSB_ImprimirDoc As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The tab control has three declared pages: XtraTabPageCab, XtraTabPageLin and XtraTabPageBI.
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageCab As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' In DevExpress a GridControl hosts one or more views, and GridView1 is the view that lays out
    ''' the rows of GridControl1.
    ''' </summary>
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Each grid page has its own panel with an info label, a list combo box and a record-count
    ''' label, mirrored on the second page by the Lin-suffixed controls.
    ''' </summary>
    Friend WithEvents PanelInfCab As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents CoLista As System.Windows.Forms.ComboBox
    Friend WithEvents LNRegistros As System.Windows.Forms.Label
    Friend WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPageLin As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' This second grid and view repeat the layout of the first, on the Lin tab page.
    ''' </summary>
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LInfoLin As System.Windows.Forms.Label
    Friend WithEvents CoListaLin As System.Windows.Forms.ComboBox
    Friend WithEvents LNRegistrosLin As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents XtraTabPageBI As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CoFiltroTerceros As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents InformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesPorLineasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesStrMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiltroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportarFiltroActualAArchivoDeTextoMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' From here on the type names are unqualified, so they resolve only through a project-level
    ''' import of System.Windows.Forms, since no file-level Imports covers that namespace.
    ''' </summary>
    Friend WithEvents InformesStrLinMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents MostrarFichaDeClienteMenuItem As ToolStripMenuItem
    Friend WithEvents TSB_VistaPrevia As ToolStripButton
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents EditarRegistrosMenuItem As ToolStripMenuItem
    Friend WithEvents EditarRegistrosCabeceraMenuItem As ToolStripMenuItem
    Friend WithEvents EditarRegistrosLineasMenuItem As ToolStripMenuItem
    Friend WithEvents EditarRegistrosDetalleMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    ''' <summary>
    ''' This identifier contains an accented letter, which Visual Basic allows, so every Handles
    ''' clause or reference to it must use the exact same spelling.
    ''' </summary>
    Friend WithEvents RecalcularLíneasSegunDetalleMenuItem As ToolStripMenuItem
    Friend WithEvents SeleccionMenuItem As ToolStripMenuItem
    Friend WithEvents SelCambiarMenuItem As ToolStripMenuItem
    Friend WithEvents SelCambiarClienteMenuItem As ToolStripMenuItem
    Friend WithEvents SelCambiarPropietarioMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents SelCambiarOtroCampoMenuItem As ToolStripMenuItem

#Region "Variables"
    ''' <summary>
    ''' The private fields below hold state at form level, so their values outlive any single method
    ''' call and are shared by every handler in the class.
    ''' </summary>
    Private _ColOrden As String
    Private _Cargando As Boolean
    ''' <summary>
    ''' Two separate manager instances are declared, so each can be configured on its own without
    ''' affecting the other.
    ''' </summary>
    Private _StrGrid As DorraLor.XtraGridManager
    Private _StrGridLin As DorraLor.XtraGridManager
    ''' <summary>
    ''' Keeping this form in a field lets one instance be reused or checked across calls, instead of
    ''' a new one being created each time.
    ''' </summary>
    Private _FormuTablaDinamica As DorraLor.FTablaDinamica

    ''' <summary>
    ''' These two strings keep their last assigned values until they are overwritten, and start as
    ''' Nothing until first assigned.
    ''' </summary>
    Private _UltimoFiltro As String
    Private _UltimaSql As String

#End Region 'Variables
End Class
End Namespace
