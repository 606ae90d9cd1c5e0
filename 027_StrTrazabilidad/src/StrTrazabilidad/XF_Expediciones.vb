' Declares the fields of one partial part of a designer-generated form that derives from
' DevExpress XtraForm: its labels, buttons, check boxes, panels, tab pages and grids, plus a few
' private helper objects. Every control is a Friend WithEvents field, so handlers elsewhere in the
' class can bind to it with Handles clauses, and other code in the same assembly can reach it.
' None of these fields is created here. Each one stays Nothing until the class's initialization
' code assigns it, so handlers must not run before that.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports StrGeneradorArchivos
Imports NorsaNia
Imports StrProduccion
Imports CalriRia
Imports SW

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XF_Expediciones
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new instance to any WithEvents field moves its Handles-bound handlers to that
    ''' instance and detaches them from the old one, so controls should be replaced only by
    ''' assignment to the field.
    ''' </summary>
    Friend WithEvents LEmpresa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLEmpresa As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BPedidoVistaPrevia As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPedidoImprimir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelAlbaran As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BAlbVistaPrevia As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlbImprimir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPackingList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPackingList2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' The three print-option CheckEdit boxes each keep their own Checked state, so any combination
    ''' of them, including none, can be selected at the same time.
    ''' </summary>
    Friend WithEvents ChImprHojaCarga As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChImprPacking As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChImprAlbaran As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents XtraTabPageAlmacen As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' A GridControl displays its data through a view object, so GridAlmacen and GridView4 are
    ''' declared as a pair. Row, cell and selection events are raised by the view, not by the
    ''' control.
    ''' </summary>
    Friend WithEvents GridAlmacen As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChAlmacenDetallado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TUbicacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LUbicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BUbicacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabPageGraficoPorCentros As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' This is a standard Windows Forms PictureBox among DevExpress controls, so its appearance
    ''' follows WinForms rules, not the DevExpress skin.
    ''' </summary>
    Friend WithEvents Pict1 As System.Windows.Forms.PictureBox
    Friend WithEvents BRefrescarGrafico As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LArticulo As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' CheckButton keeps a pressed or released Checked state instead of only raising Click, so
    ''' these two act as toggles that stay pressed until they are released.
    ''' </summary>
    Friend WithEvents ChGraficoPorPlataforma As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChGraficoPorLineas As DevExpress.XtraEditors.CheckButton
    Friend WithEvents BEditarAlbaran As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BExpedicionConLector As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BInventario As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ProgressBarControl clamps Position to the Minimum and Maximum in its Properties, so a value
    ''' outside that range is shown at the nearest end, not as an error.
    ''' </summary>
    Friend WithEvents ProgressBarC As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents XtraTabPageListaAlbaranes As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' GridCabPed, GridCabAlb and GridLinAlb are each paired with their own GridView, and their
    ''' events are raised by those views.
    ''' </summary>
    Friend WithEvents GridCabPed As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridCabAlb As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridLinAlb As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BExpedicionPesaje As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChDetallado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BAlmacenAgruparPalets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlmacenAgruparCajas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BOpBorrarIds As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAlmacenAsignarPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAsignacionParcial As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEditarPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChFechaHasta As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BFechaHasta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TFechaHasta As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SplitCPedV As DevExpress.XtraEditors.SplitContainerControl
    ''' <summary>
    ''' MemoEdit is a multi-line text editor, so line breaks typed into it stay part of its
    ''' EditValue.
    ''' </summary>
    Friend WithEvents TObsPrepPedV As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BObsPreparacion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEtiGenerica As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrEtiquetasBasicas As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BOpPesajePiezas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BOpDividirPesada As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BOpEntradaTransf As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LListadoAlmacen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BExpCuartos As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' This helper is neither WithEvents nor initialized here. Any events it raises cannot be bound
    ''' with Handles and need AddHandler, and it is Nothing until assigned.
    ''' </summary>
    Private _Eventos As SW.Form.__Eventos

    ''' <summary>
    ''' The six grid-manager fields have no New initializer. Each is Nothing until other code in the
    ''' class assigns it, so any use before then throws a NullReferenceException.
    ''' </summary>
    Private _StrGridExpCabPed As DorraLor.XtraGridManager
    Private _StrGridExpLinPed As DorraLor.XtraGridManager
    Private _StrGridExpCabAlb As DorraLor.XtraGridManager
    Private _StrGridExpLinAlb As DorraLor.XtraGridManager
    Private _StrGridArtic As DorraLor.XtraGridManager
    Private _StrGridAlmacen As DorraLor.XtraGridManager
    ''' <summary>
    ''' The chart helper also starts as Nothing. It must be assigned before any refresh or drawing
    ''' code calls it.
    ''' </summary>
    Private _grafico As __GraficoProduccion
End Class

End Namespace
