' Declares, for the DesignerGenerated partial form FTpv in namespace StrTrazabilidad, its menu
' items and separators, a combo box, a DevExpress grid with a view, four buttons, a memo editor
' and a check editor, plus private fields holding settings and working state. None of these fields
' has an initializer, so each holds its type's default until other code assigns it.
Imports DorraLor

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTpv
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, these fields let methods with Handles clauses bind to the controls, and
    ''' assigning a new instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ListaDeArticulosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DefinirNuevosArticulosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents ListaDeTicketsfacturasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImprimirListaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ResumenPorFormaDePagoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComprobarDCMenu As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents AlbaranesDeCompraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CoTipoOperacionVenta As ComboBox
    Friend WithEvents GrLineas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BRef4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRef3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRef2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRef1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents ChAlbaran As DevExpress.XtraEditors.CheckEdit

    Private _StrGrLineas As XtraGridManager
    ''' <summary>
    ''' Until set, Boolean fields such as this one read False, String fields read Nothing and
    ''' Integer fields read 0.
    ''' </summary>
    Private _TPV_IvaIncluido As Boolean
    Private _TPV_SerieFras As String
    Private _TPV_SerieFrasGen As String
    Private _TPV_FmtImpresion As String
    Private _TPV_FmtImpresionGen As String
    Private _TPV_MoverAlmacenPT As Boolean
    Private _TPV_ClienteGenerico As String
    Private _TPV_Ticket As String
    Private CodPostal As String

    Private _TPV_VisorPuerto As Integer
    Private _TPV_VisorConfPuerto As String
    Private _TPV_VisorLongCadena As Integer
    Private _TPV_CodCaja As String

    Private UltimaFra As String
    Private UltimoNumero As String
    Private CajonCadena As String
    ''' <summary>
    ''' Int16 caps this port number at 32767, unlike the Integer used for _TPV_VisorPuerto.
    ''' </summary>
    Private CajonPuerto As Int16
    Private CajonConfig As String
    Private EditandoTicket As String
    Private HayCambios As Boolean
    Private _TipoTerceroDefecto As String
    ''' <summary>
    ''' Starts as Nothing, so any code reading its rows needs a table assigned first.
    ''' </summary>
    Private _DtLineas As DataTable
End Class

End Namespace
