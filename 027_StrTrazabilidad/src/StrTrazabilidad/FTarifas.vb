' Declares the controls and state of a Windows Forms window with two tab pages, one for tariffs
' and one for lines. Each tab has its own tool strip, and a main menu holds list, print, history
' and operations commands. The lines tab combines filter buttons and radio groups, a data box with
' a status combo and an observation text, and two grids. Beside the controls sit public selection
' fields, private behaviour flags, edit-mode flags and a grid manager object. Declaring a control
' `WithEvents` is what lets `Handles` clauses bind to its events.
Imports DevExpress.XtraGrid.Views.Columns
Imports StrControles
Imports DorraLor
Imports StrLib
Imports NorsaNia
Imports StrMenuDesign
Imports StrOffice
Imports StrPrint
Imports CalriRia
Imports CalriRia.A3DocumentService

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FTarifas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is `Friend`, so any code in the same assembly can reach it, not only this form.
    ''' With `WithEvents`, assigning a new instance to one of these variables moves its `Handles`
    ''' subscriptions to the new object.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OperacionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncrementosDeTarifasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RecalcularTarifasMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' `TabC` holds the two pages, `TabTarifas` and `TabLineas`. `ToolStrip1` and `ToolStrip2`
    ''' carry parallel button sets whose names start with Tarifas and Precios.
    ''' </summary>
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabTarifas As System.Windows.Forms.TabPage
    Friend WithEvents TabLineas As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_TarifasLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_TarifasCopìar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_TarifasNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_TarifasEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_TarifasBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_TarifaCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarTarifasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_Ayuda As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TarifaActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_PreciosLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_PreciosCopiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_PreciosNuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_PreciosCerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrFiltros As System.Windows.Forms.GroupBox
    Friend WithEvents BTarifaBase As System.Windows.Forms.Button
    Friend WithEvents BTarifa As System.Windows.Forms.Button
    Friend WithEvents LDtoBase As System.Windows.Forms.Label
    Friend WithEvents LDivisa As System.Windows.Forms.Label
    Friend WithEvents LTarifa As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons that share a GroupBox are mutually exclusive by default in Windows Forms.
    ''' `OTipo_0`/`OTipo_1` therefore form one choice, and the three `OTipoCV_` buttons in
    ''' `FrTipoTarifa` form another, independent one.
    ''' </summary>
    Friend WithEvents FrTipo As System.Windows.Forms.GroupBox
    Friend WithEvents OTipo_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OTipo_0 As System.Windows.Forms.RadioButton
    Friend WithEvents LEstado As System.Windows.Forms.Label
    Friend WithEvents FrTipoTarifa As System.Windows.Forms.GroupBox
    Friend WithEvents OTipoCV_0 As System.Windows.Forms.RadioButton
    Friend WithEvents OTipoCV_2 As System.Windows.Forms.RadioButton
    Friend WithEvents OTipoCV_1 As System.Windows.Forms.RadioButton
    Friend WithEvents ChOcultarOp As System.Windows.Forms.CheckBox
    Friend WithEvents BArticulo As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CoEstado As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LimpiarTablaDeTarifasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListadoDeTarifaVigenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HistóricoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistóricoEnTablaDeBackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CompararConOtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarTarifaActualSobreOtraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A `ToolStripSplitButton` raises `ButtonClick` for its main face. Its drop-down items raise
    ''' their own `Click` events, so the `TSB_Ver...` items below are handled separately from the
    ''' button itself.
    ''' </summary>
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TSB_VerUsuario As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_VerFechaAlta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_VerFechaBaja As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_VerOrden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_VerOrdenImpr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_VerOperacion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_GrabarCambios As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Seleccion As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TSB_PreciosBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_PreciosQuitarFechaBaja As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The editing split button has its own drop-down items, `EditarPreciosMenuItem`,
    ''' `EditarOrdenImprMenuItem` and `EditarOperacionesMenuItem`. These line up one-to-one with the
    ''' three `_Editando...` flags declared further down.
    ''' </summary>
    Friend WithEvents TSB_PreciosEditar As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents EditarPreciosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarOrdenImprMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarOperacionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditarRegistroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TSB_VerPrecios As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Two grid types live on the form: the imported `StrGrid` and a DevExpress `GridControl`. On
    ''' the DevExpress control, rows are shown and handled through its `GridView2` view rather than
    ''' through the control itself.
    ''' </summary>
    Friend WithEvents DataGr As StrControles.StrGrid
    Friend WithEvents BContrato As System.Windows.Forms.Button
    Friend WithEvents LContrato As System.Windows.Forms.Label
    Friend WithEvents GridTarifas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ContratosMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As ToolStripSeparator
    Friend WithEvents RastrearPrecioMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' These fields are `Public`, so any caller holding the form can set them, for example before
    ''' showing it. The strings start as `Nothing` and `z_EsOferta` starts as False until something
    ''' assigns them.
    ''' </summary>
    Public z_Tarifa As String
    Public z_Articulo As String
    Public z_TipoTarifa As String
    Public z_EsOferta As Boolean

    ''' <summary>
    ''' `Dim` at class level declares `Private` fields. These four Booleans start as False on every
    ''' new form instance.
    ''' </summary>
    Dim TarifaConEstados As Boolean
    Dim TarifaConMarca As Boolean
    Dim EscalaPreciosPorPeso As Boolean
    Dim EscalaPreciosPorUds As Boolean
    ''' <summary>
    ''' `_CampoOrden` is `Nothing` until assigned, so any code that concatenates or compares it must
    ''' allow for that.
    ''' </summary>
    Private _CampoOrden As String

    ''' <summary>
    ''' `_HayCambios` is False on a new instance and stays so until code in the class sets it.
    ''' </summary>
    Private _HayCambios As Boolean

    ''' <summary>
    ''' The three editing flags are independent Booleans, and nothing in these declarations stops
    ''' more than one from being True at the same time.
    ''' </summary>
    Private _EditandoPrecios As Boolean
    Private _EditandoOperaciones As Boolean
    Private _EditandoOrdenImpr As Boolean

    ''' <summary>
    ''' `_FormularioActivado` starts False on each instance.
    ''' </summary>
    Private _FormularioActivado As Boolean

    ''' <summary>
    ''' `_StrGridTarifas` is `Nothing` until an instance is created and assigned, so members must
    ''' not be used on it before then.
    ''' </summary>
    Private _StrGridTarifas As XtraGridManager

End Class
End Namespace
