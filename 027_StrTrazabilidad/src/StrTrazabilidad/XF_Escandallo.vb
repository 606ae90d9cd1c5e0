' Declares the controls and running state of a designer-generated DevExpress XtraForm that puts an
' MP side and a PT side next to each other. Each side has a filter panel of origin and destination
' combo boxes, a grid manager and five totals: kilograms, records, pieces, amount and
' transformation cost. A toolbar carries price-assignment buttons plus weight-difference and yield
' edit items, and lookup button edits and check boxes select the line, order, process and article.
Imports DorraLor
Imports StrLib
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class XF_Escandallo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' The bar manager, its three bars and the four dock controls are declared without WithEvents,
    ''' so no Handles clause in this class can bind to their events.
    ''' </summary>
    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar1 As DevExpress.XtraBars.Bar
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' WithEvents on this and the following fields lets methods of the class bind to their events
    ''' with Handles, and assigning a new instance to a field moves those bindings to it.
    ''' </summary>
    Friend WithEvents BBI_PrecioPtRealVenta As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GrFiltroMP As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CoOrigenMP As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LOrigenMP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoOrigenMPDetalle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CoDestinoMPDetalle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LDestinoMP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrFiltroPT As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CoDestinoPTDetalle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LDestinoPT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoDestinoPT As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CoOrigenPTDetalle As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LOrigenPT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChVerMasFiltros As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LInfo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LLDiferenciaPeso As DevExpress.XtraBars.BarStaticItem
    ''' <summary>
    ''' BarEditItem shows a value inside the toolbar through a repository editor instead of a
    ''' standalone control, which is why text-edit repository items are declared alongside it.
    ''' </summary>
    Friend WithEvents TDiferenciaPeso As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents LDiferenciaPeso As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents TRendimiento As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ChRelacionarMP_PT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BBI_AsignarPrecioVentaProvisional As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_AsignarPrecioPrevistoTransformacion As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' ButtonEdit raises ButtonClick for its embedded buttons apart from its text-change events, so
    ''' a lookup can be opened without typing a value.
    ''' </summary>
    Friend WithEvents TLinea As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LLinea As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TOt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TOprod As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChArtFinal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TTipoTr As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTipoRegistroPT As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPuestoPT As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChArticulo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChGenerico As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TProceso As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' There is one manager field for the raw-material side and one for the finished-product side.
    ''' Both use the DorraLor XtraGridManager type.
    ''' </summary>
    Private _strGridMP As XtraGridManager
    Private _strGridPT As XtraGridManager

    ''' <summary>
    ''' Until assigned, these MP totals hold the type defaults: 0.0 for Double and 0 for Integer.
    ''' The Integer counts overflow above 2,147,483,647.
    ''' </summary>
    Private _MP_kg As Double
    Private _MP_registros As Integer
    Private _MP_piezas As Integer
    Private _MP_importe As Double
    Private _MP_costeTr As Double

    ''' <summary>
    ''' The PT totals mirror the MP totals name for name, so _MP_kg pairs with _PT_kg and _MP_piezas
    ''' with _PT_piezas when the two sides are compared.
    ''' </summary>
    Private _PT_kg As Double
    Private _PT_registros As Integer
    Private _PT_piezas As Integer
    Private _PT_importe As Double
    Private _PT_costeTr As Double

End Class
End Namespace
