' Declares the controls and private state of a Windows Forms data-entry dialog. The controls are
' arranged into group boxes, tab pages, two toolbars and two grids. Every control is a Friend
' WithEvents field, so other parts of this partial class can bind handlers with Handles clauses,
' and any code in the same assembly can reach the controls. The Public z_ fields can be assigned
' by whoever creates the form. The underscore fields hold data sets, a data view, a grid manager
' and printer settings for as long as the form instance lives. This part declares storage only and
' runs no logic.
Imports DevExpress.Pdf
Imports DevExpress.XtraPrinting
Imports StrControles
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports CalriRia
Imports DorraLor
Imports StrExtensiones
Imports SW.Constantes
Imports SW
Imports SW.BBDD
Imports SW.Fechas
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatanzaPorcinoRegistrarPartida
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new instance to one of them detaches any
    ''' Handles-bound handlers from the old object and attaches them to the new one, so replacing a
    ''' control at run time keeps its event wiring.
    ''' </summary>
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents GrDatosPrincipales As GroupBox
    Friend WithEvents TLinea As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents LFecha As Label
    Friend WithEvents TFecha As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TTercero As TextBox
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' ToolStripButton derives from ToolStripItem, not Control, so it is reached through its owning
    ''' ToolStrip's Items collection rather than a container's Controls collection, and it raises
    ''' Click like a normal button.
    ''' </summary>
    Friend WithEvents TSB_Aceptar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents BFecha As Button
    Friend WithEvents BProveedor As Button
    Friend WithEvents GrPlanificacion As GroupBox
    Friend WithEvents TUds As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents GrValoracion As GroupBox
    Friend WithEvents ChTransporte As CheckBox
    ''' <summary>
    ''' A ComboBox raises SelectedIndexChanged both when the user picks an item and when code sets
    ''' the selection, so handlers bound here also run during programmatic loading.
    ''' </summary>
    Friend WithEvents CoTipoCompra As ComboBox
    Friend WithEvents TPrecioCanal As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TPrecioVivo As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents GrRegistro As GroupBox
    Friend WithEvents TPartida As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TUdsEvdebex As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TPorcDescuento As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents TImporteTte As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents GrClasificacion As GroupBox
    Friend WithEvents TFechaFin As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TFechaIni As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents LTipoTercero As Label
    Friend WithEvents LTerceroNombre As Label
    Friend WithEvents LTercero As Label
    Friend WithEvents LNRegistrosTercero As Label
    Friend WithEvents TClasificacion As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabObs As TabPage
    Friend WithEvents TObservacion As TextBox
    Friend WithEvents TOrigen As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents BPartida As Button
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents LTteTipo As Label
    Friend WithEvents LTteCentroNombre As Label
    Friend WithEvents LTteCodigoNombre As Label
    Friend WithEvents TTteCentro As TextBox
    Friend WithEvents BTteCentro As Button
    Friend WithEvents TTteCodigo As TextBox
    Friend WithEvents BTteCodigo As Button
    Friend WithEvents BTteTipo As Button
    Friend WithEvents LTteTipoNombre As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents Label36 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    ''' <summary>
    ''' ToolStripTextBox is a toolbar item wrapping a TextBox, and its Text can be read or set like
    ''' an ordinary text box.
    ''' </summary>
    Friend WithEvents TST_FormatoImpresion As ToolStripTextBox
    ''' <summary>
    ''' A ToolStripSplitButton raises ButtonClick when its main face is pressed and opens its
    ''' drop-down from the arrow, so the face action and any drop-down menu items need separate
    ''' handlers.
    ''' </summary>
    Friend WithEvents TSB_Imprimir As ToolStripSplitButton
    Friend WithEvents ImprimirMenuItem As ToolStripMenuItem
    Friend WithEvents VistaPreviaMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents ImpresoraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents ModificarFormatoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents Label12 As Label
    Friend WithEvents CoTipoMatanza As ComboBox
    Friend WithEvents TExplotacion As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TMatricula As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TGuia As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TConductor As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TDesinfeccion As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents TAnimalesMuertosTte As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TAutorizacion As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents TFechaLlegada As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents TUdsRecuento As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents TRetirados As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents TBajasCuadras As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents TIca As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents TRega As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TRemo As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TCuadra As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents THora As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TabLineas As TabPage
    Friend WithEvents TS1 As ToolStrip
    Friend WithEvents ToolStripLabel2 As ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSB_DetalleRehacerLista As ToolStripButton
    Friend WithEvents TSB_DetalleCopiar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_DetalleNuevo As ToolStripButton
    Friend WithEvents TSB_DetalleEditar As ToolStripButton
    Friend WithEvents TSB_DetalleBorrrar As ToolStripButton
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSB_MediosImprimir As ToolStripButton
    ''' <summary>
    ''' The grid type is written fully qualified even though StrControles is imported at the top;
    ''' both forms resolve to the same type.
    ''' </summary>
    Friend WithEvents StrGrLineas As StrControles.StrGrid
    Friend WithEvents BTipoMat As Button
    Friend WithEvents TTipoMat As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents LGanadero As Label
    Friend WithEvents TabMultiguia As TabPage
    ''' <summary>
    ''' In DevExpress, the GridControl is the host and the GridView renders the rows, so columns,
    ''' focused-row state and row events belong to GridView1, not to GrMultiguia.
    ''' </summary>
    Friend WithEvents GrMultiguia As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TPesoGranja As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents TPesoEntrada As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents CoLimpieza As ComboBox
    Friend WithEvents Label42 As Label
    Friend WithEvents TAutorizacionVehiculo As TextBox
    Friend WithEvents TDniConductor As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents TRemolque As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents TPrecintoRemolque As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents TNumUrgencias As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents TNumAnimalesDefecto As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents TEstadoGeneral As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents Label41 As Label
    Friend WithEvents TabPageDecomisos As TabPage
    ''' <summary>
    ''' MemoEdit is a multi-line DevExpress editor; its EditValue and Text carry the entered text,
    ''' and EditValue can be Nothing when no value has been set.
    ''' </summary>
    Friend WithEvents TDecomisosPartida As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LDecomisos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TClasificacionSanitaria As TextBox
    Friend WithEvents Label47 As Label
    Friend WithEvents TabPageObsAnteMorten As TabPage
    Friend WithEvents TObsAnteMortem As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents TNumPulmonesDec As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents TNumHigadosDec As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents TabPageObsAutorizacion As TabPage
    Friend WithEvents TObsAutorizacion As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents GrTipo As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' Each CheckEdit exposes Checked and raises CheckedChanged. No declaration here links ChCompra
    ''' and ChMaquila, so any dependency between the two has to be enforced in handler code.
    ''' </summary>
    Friend WithEvents ChCompra As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChMaquila As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LCodPedidoCompra As Label
    Friend WithEvents LCodPedidoMaquila As Label

    '--------------------------------------------CONTROL DE FORMULARIO Y EVENTOS----------------------------------------------------------

    Public z_Proveedor As String
    ''' <summary>
    ''' Date is a value type, so until assigned this field holds Date.MinValue (#1/1/0001#) rather
    ''' than Nothing, and a comparison against Nothing is True only for that default.
    ''' </summary>
    Public z_Fecha As Date
    ''' <summary>
    ''' Integer defaults to 0, so an unassigned z_Linea is indistinguishable from an explicit 0.
    ''' </summary>
    Public z_Linea As Integer
    ''' <summary>
    ''' Boolean defaults to False, so the flag is off unless a caller sets it to True.
    ''' </summary>
    Public z_SoloRegistro As Boolean

    ''' <summary>
    ''' A class-level Dim declares a Private field. A DataView presents a filtered and sorted window
    ''' over a DataTable without copying its rows, so changing RowFilter or Sort changes only what
    ''' the view exposes.
    ''' </summary>
    Dim _DV_Terceros As DataView
    ''' <summary>
    ''' Private field that holds Nothing until assigned, so members must check or set it before use.
    ''' </summary>
    Dim _ClEvTTte As __Core.__Empresa.__Terceros.__EventosTercero

    ''' <summary>
    ''' A PrinterSettings instance carries the target printer name, copy count and page range for a
    ''' print job. Storing it in a field lets the settings persist across prints for the life of
    ''' this form, and it is Nothing until assigned.
    ''' </summary>
    Dim _PSetting As Printing.PrinterSettings
    ''' <summary>
    ''' DataSet holding a collection of DataTables; the field is Nothing until a set is created or
    ''' loaded into it.
    ''' </summary>
    Dim _DsLineas As DataSet
    ''' <summary>
    ''' Manager object of type XtraGridManager, declared alongside _DsMultiguia and GrMultiguia; it
    ''' is Nothing until constructed.
    ''' </summary>
    Dim _StrGridMultiguia As XtraGridManager
    ''' <summary>
    ''' Second DataSet kept separately from _DsLineas, so reloading one does not replace the tables
    ''' held by the other.
    ''' </summary>
    Dim _DsMultiguia As DataSet
End Class
End Namespace
