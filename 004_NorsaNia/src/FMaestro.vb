' Declares the field side of a DevExpress XtraForm marked as designer-generated and split as a
' partial class. It holds toolbar buttons and submenus, a dock manager, and a split container with
' a check box for workflow views. It also keeps private state for grid managers, printer settings,
' name and date filters, exporters and toolbars. Two public events let other code react to
' selection changes and to the new-item button.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports System.Drawing.Printing
Imports DorraLor
Imports StrLib
Imports SL
Imports SW

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMaestro
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these items' events with Handles clauses, and it rebinds
    ''' them whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents BBI_MailUsuarios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Firmas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Ocultar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_SeleccionActivar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Equivalencias As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Traspasos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Recursos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LListaDefecto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_GestionCambios As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Html As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Html As DevExpress.XtraBars.BarSubItem
    ''' <summary>
    ''' The dock manager's events can also be handled through its WithEvents field.
    ''' </summary>
    Friend WithEvents DockM As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents BBI_SeleccionWorkFlow As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_WF As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_ActualWF As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_SeleccionWF As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarCheckVerWF As DevExpress.XtraBars.BarCheckItem
    ''' <summary>
    ''' A repository item holds shared editor settings that bar or grid cells use for in-place check
    ''' editing.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents SplitCWF As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents ChVerWF As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BSI_ActualVistaPrevia As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_InformesLista As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BSI_InformesGenericos As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_ActualImprimir As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_WfIniciar As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_WfEjecutarTarea As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BSI_WfFinalizados As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_Informes As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_ActualListados As DevExpress.XtraBars.BarSubItem

    ''' <summary>
    ''' ReadOnly means this can be assigned only here or in a constructor.
    ''' </summary>
    Private ReadOnly _maestro As __Maestro

    ''' <summary>
    ''' Dim at class level is Private, and WithEvents still lets this object's events be handled.
    ''' </summary>
    Dim WithEvents _WFD As __WF_Dibujo

    Private _filtro As String
    ''' <summary>
    ''' This is the only Public field among the form's state, so code outside the assembly can
    ''' change it.
    ''' </summary>
    Public z_IdiomaParametrosSnap As String
    Private _Iniciado As Boolean
    Private _Cargado As Boolean
    Private _Formulario As System.Windows.Forms.Form
    Private _StrGrid As DorraLor.XtraGridManager
    Private _PS As System.Drawing.Printing.PrinterSettings
    Private _StrGridGrupos As DorraLor.XtraGridManager
    Private _FiltroNombre As String
    ''' <summary>
    ''' Until assigned, this holds Date.MinValue, the default for Date.
    ''' </summary>
    Private _FiltroNombreFecha As Date
    ''' <summary>
    ''' Being ReadOnly, this stays 0 unless a constructor sets it.
    ''' </summary>
    Private ReadOnly _DocMilisegBusqueda As Integer
    Private _CamposFecha As String

    ''' <summary>
    ''' RaiseEvent on these does nothing when no handler is attached.
    ''' </summary>
    Public Event SelectionChanged As SelectionChangedEventHandler
    Public Event BotonNuevoClick As BotonNuevoClickEventHandler

    ''' <summary>
    ''' Friend access lets other code in the same assembly reach this object and rebind it.
    ''' </summary>
    Friend WithEvents _inactividadSelectionChanged As SW.__Inactividad

    Dim _excelerator As __Excelerator
    Dim _html As HtmlExporter
    Dim _fechaComprobacionTareasPtes As Date
    ReadOnly _fechaCreacionFormulario As Date
    Dim _barras As DorraLor.__XtraBar
    Dim _formularioRecienCreado As Boolean

    ''' <summary>
    ''' Agrupa todos los _controles de edición para poderlos manipular al vote
    ''' </summary>
    Private ReadOnly _ControlesGuardar As List(Of Control)

    ''' <summary>
    ''' ReadOnly fixes only the list reference, so items can still be added or removed.
    ''' </summary>
    Private ReadOnly _PropiedadesGuardar As List(Of String)
End Class
