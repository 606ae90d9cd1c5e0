' Declares the controls and state fields of a Windows Forms form as a designer-generated partial
' class, with the DevExpress labels, groups, button and split container alongside tool strip items
' and private fields for filter, SQL text and grid managers.
Imports DorraLor

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FTercerosLista
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these WithEvents lets methods elsewhere in the partial class bind to their events
    ''' through Handles clauses, and Friend access lets other code in the same assembly reach each
    ''' control.
    ''' </summary>
    Friend WithEvents Fly_LNif As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_GrCompras As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Fly_GrVentas As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Fly_LTelefono As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_LContacto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLVentasEjeAnterior As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLVentasEjeActual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLLVentasEjeAnterior As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLLVentasEjeActual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLCodPedido As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLVentasMesAnterior As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLPedidoBaseEur As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLVentasMesActual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLFechaPedido As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLLVentasMesAnterior As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLLVentasMesActual As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VBNuevoPedido As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Fly_VLLFechaPedido As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLRiesgo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Fly_VLCredito As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TerceroActualPVPsMenuItem As ToolStripMenuItem
    Friend WithEvents TSB_Buscar As ToolStripButton
    Friend WithEvents SplitCTercerosVinculos As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents CanalesEnvioDocMenuItem As ToolStripMenuItem
    Friend WithEvents EnviarPorEmailMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Public fields, so any code holding the form can set or read them directly; this Boolean
    ''' starts as False until assigned.
    ''' </summary>
    Public _FinalizarAlCerrar As Boolean
    ''' <summary>
    ''' As a String field it is Nothing until some code assigns it.
    ''' </summary>
    Public _TipoBasico As String

    ''' <summary>
    ''' Starts as False, like every Boolean field, until set.
    ''' </summary>
    Private _FormCargado As Boolean
    ''' <summary>
    ''' Both strings stay Nothing until assigned, so code reading them must allow for that.
    ''' </summary>
    Private _UltimoFiltro As String
    Private _UltimaSql As String
    ''' <summary>
    ''' Three separate XtraGridManager fields, each Nothing until an instance is assigned.
    ''' </summary>
    Private _StrGridTerceros As XtraGridManager
    Private _StrGridCentros As XtraGridManager
    Private _StrGridContactos As XtraGridManager

End Class
End Namespace
