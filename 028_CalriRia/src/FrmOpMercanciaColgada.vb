' Declares the designer half of a DevExpress XtraForm: its WinForms and DevExpress controls, a
' components container, and the state fields the form keeps. Fields declared with Dim are private
' to the class. Because they have no initializer, they start as Nothing, False or 0 until
' assigned.
Imports StrControles
Imports SW
Imports SW.Vistas

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmOpMercanciaColgada
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These are Friend WithEvents, so any code in the assembly can reach the controls and Handles
    ''' clauses in the class can bind to their events. Assigning a new control to one of these
    ''' fields moves its handlers to the new control.
    ''' </summary>
    Friend WithEvents PictF4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LLFecha As System.Windows.Forms.Label
    Friend WithEvents PictF2 As System.Windows.Forms.PictureBox
    Friend WithEvents LLId As System.Windows.Forms.Label
    Friend WithEvents LLFechaMatanza As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents LLNCanal As System.Windows.Forms.Label
    Friend WithEvents LPorcino As System.Windows.Forms.Label
    Friend WithEvents ChPreguntarUds As System.Windows.Forms.CheckBox
    Friend WithEvents ChFijarUds As System.Windows.Forms.CheckBox
    Friend WithEvents ChReemplazarPeso As System.Windows.Forms.CheckBox
    Friend WithEvents BRepetirRistra As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents LCan As System.Windows.Forms.ListBox
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LLInforme As System.Windows.Forms.Label
    Friend WithEvents LInforme As System.Windows.Forms.Label
    Friend WithEvents LCodArticuloExistencias As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LClienteTransf As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LId As System.Windows.Forms.Label

    ''' <summary>
    ''' Typed as __Core, whose nested __Utilidades.__Etiquetado.TiposEtiqueta type is also the type
    ''' of _TipoEtiqueta further down.
    ''' </summary>
    Dim _core As __Core
    Dim _Eventos As SW.Form.__Eventos
    Dim _FormCargado As Boolean
    Dim _CodPedidoVenta As String
    Dim _Cliente As String

    ''' <summary>
    ''' These flags are Public, unlike the Dim fields, so other code holding an instance can read or
    ''' set them directly.
    ''' </summary>
    Public _EntradaTransformacion As Boolean
    Public _Cuarteo As Boolean


    ''' <summary>
    ''' Public DataTable field that any code holding the form can read or replace; it stays Nothing
    ''' until something assigns it.
    ''' </summary>
    Public z_DataForm As DataTable

    ''' <summary>
    ''' Código del último programa seleccionado para Entrada y expedición
    ''' </summary>
    ''' <remarks></remarks>
    Dim _ProgramaMatanza As Integer

    ''' <summary>
    ''' Indica si este artículo se debe o no despiecear
    ''' </summary>
    ''' <remarks></remarks>
    Dim _DespieceObligado As Boolean

    Dim _EntrTransfMantenerId As Integer

    Dim _UltimoId As String

    ''' <summary>
    ''' Indica si se está trabajando con transacción desde Entrada Transformación
    ''' </summary>
    ''' <remarks></remarks>
    Dim _UsarTransaccionET As Boolean

    ''' <summary>
    ''' Número de etiquetas en proceso de expedición
    ''' </summary>
    ''' <remarks></remarks>
    Dim _NEtiExpe As Integer

    ''' <summary>
    ''' Indica si sólo se está despieceando 1 ristra
    ''' </summary>
    ''' <remarks></remarks>
    Dim _EtiDespieceUnaRistra As Boolean

    Dim _UltimaRistra As String

    Dim _UltimoIdVacuno As String

    Dim _ContEtiArticulo As Integer

    ''' <summary>
    ''' Holds the zero value of TiposEtiqueta until a value is assigned.
    ''' </summary>
    Dim _TipoEtiqueta As __Core.__Utilidades.__Etiquetado.TiposEtiqueta

    Dim _BorrarIdAnterior As Boolean

    Dim _UbicaExpColgado As String

    Dim _ImprimirExpeCanales As Boolean

    Dim _ExpeImprLineaALinea As Boolean

    ''' <summary>
    ''' _ContPesadas is an Integer and can only count whole numbers, while _ContPesadasNeto is a
    ''' Double and can add up fractional amounts. Both start at 0.
    ''' </summary>
    Dim _ContPesadas As Integer
    Dim _ContPesadasNeto As Double

    Dim _HayQueFinalizarImpresion As Boolean

End Class
