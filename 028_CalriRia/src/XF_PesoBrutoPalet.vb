' Declares the DevExpress controls and private state of a gross-weight-for-pallet form, plus two
' enumerations the rest of the partial class uses. The controls are WithEvents fields, so handlers
' elsewhere in the class can attach to them with Handles clauses. The private fields hold
' per-instance values shared across that class's methods. Option Strict On rejects implicit
' narrowing conversions and late binding, and Option Compare Binary makes string comparisons
' case-sensitive.
Option Compare Binary
Option Explicit On
Option Strict On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class XF_PesoBrutoPalet
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a different control to one of them detaches
    ''' its Handles-based handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents LCodArticuloFinal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBorrarArticuloFinal As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LTipoRegistro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BAjustarTaraPalet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAjustarPesoBruto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTipoPalet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BtipoCaja As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChTaraPiezas As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BEliminarRegistro As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNuevosRegistros As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LTipoPalet As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPageTrazabilidad As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelTrazabilidad As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BNrsDes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNrsMat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPaisDes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BPaisMat As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BPaisCri As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BPaisOri As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFechaDes As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFechaMat As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFechaEnv As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LReagrupacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLReagrupacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLoteDefecto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLLoteDefecto As DevExpress.XtraEditors.LabelControl

    Private _core As __Core
    Private _SSCC As String
    ''' <summary>
    ''' Until something assigns it, this holds the enum's zero value, NuevoPalet.
    ''' </summary>
    Private _accion As Acciones
    ''' <summary>
    ''' Both flags are declared in one statement and start as False.
    ''' </summary>
    Private _formCargado, _hanCambiadoLasCajas As Boolean
    Private _strGridDetalle As DorraLor.XtraGridManager
    Private _codArticulo As String
    Private _lote As String
    ''' <summary>
    ''' These String fields start as Nothing, not as empty strings, until they are assigned.
    ''' </summary>
    Private _paisOri, _paisCri, _paisMat, _paisDes As String
    Private _nrsMat, _nrsDes As String
    Private _fechaMat As String
    ''' <summary>
    ''' Until it is set, this holds the zero value, which is NuevoMonolote because that is the first
    ''' member.
    ''' </summary>
    Private _tipoPalet As TiposPalet
    Private _esUnRegistroPL As Boolean
    ''' <summary>
    ''' Both fields share one declaration and stay Nothing until instances are assigned.
    ''' </summary>
    Private _controlTarasCJ, _controlTarasPL As __ControlTaras

    ''' <summary>
    ''' What the caller opens the screen for.
    ''' </summary>
    Public Enum Acciones As Integer
        ''' <summary>
        ''' The members get the implicit values 0, 1 and 2 in declaration order, so reordering them
        ''' changes any Integer stored or compared for them.
        ''' </summary>
        NuevoPalet
        EditarPalet
        AsignarPesoBruto
    End Enum

    ''' <summary>
    ''' How the pallet is built: the two new kinds come from the SSCC markers, the other two from
    ''' the records already in the pallet.
    ''' </summary>
    Public Enum TiposPalet As Integer
        ''' <summary>
        ''' The implicit values run from 0 to 3 in this order, so NuevoMonolote is 0 and Multilote
        ''' is 3.
        ''' </summary>
        NuevoMonolote
        NuevoMultiloteEan128
        MonoloteUnRegistro
        Multilote
    End Enum

End Class
