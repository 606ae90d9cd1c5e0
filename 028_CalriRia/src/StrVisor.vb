' Declares the fields and public events of a Windows Forms user control that mixes DevExpress
' editors and panels with a few standard WinForms controls, plus a timer, a flyout panel and three
' private state fields. The controls are declared WithEvents, so methods can attach to their
' events with Handles clauses instead of AddHandler. The events let a host form subscribe to
' changes in values such as tares, counts, article code and gross weight, through handler
' delegates of matching names. The designer attribute marks the class as designer-managed, so the
' Visual Studio designer expects to own these field declarations.
Imports DorraLor
Imports StrConfig
Imports StrControles
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class StrVisor
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the non-visual components in the usual designer pattern; nothing in this code assigns
    ''' it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are Friend, so any code in the same assembly can reach them. Because they are
    ''' WithEvents, assigning a new object to one of them detaches its Handles methods from the old
    ''' object and attaches them to the new one. Setting a field to Nothing stops those handlers
    ''' from running.
    ''' </summary>
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChSeleccionarBascula As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelVisor As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelInf As DevExpress.XtraEditors.PanelControl
    ''' <summary>
    ''' A standard WinForms ComboBox rather than a DevExpress editor, so it offers the WinForms API,
    ''' such as SelectedIndex and Items.
    ''' </summary>
    Friend WithEvents CoBasculas As ComboBox
    ''' <summary>
    ''' Label and TextBox here are plain WinForms types, unlike the DevExpress LabelControl and
    ''' TextEdit used elsewhere, so code that handles both kinds must use each type's own
    ''' properties.
    ''' </summary>
    Friend WithEvents LPesoRecibido As System.Windows.Forms.Label
    Friend WithEvents BTipoRegistro As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TPesoBrutoVisor As System.Windows.Forms.TextBox
    Friend WithEvents BPeso As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LNombrePalet As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTipoPalet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LLTipoPalet As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoNPalets As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BNPalets As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LLNPalets As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelPalets As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelPiezas As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LLTaraPieza As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BNPiezas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CoNPiezas As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelCajas As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LLTipoCaja As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BNCajas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CoNCajas As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BTipoCaja As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LLNCajas As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNombreCaja As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLUnidadesCaja As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Declared WithEvents, so a method can handle its Tick event with a Handles clause. The
    ''' unqualified Timer type is resolved from the project's imports.
    ''' </summary>
    Friend WithEvents _TimerPeso As Timer
    Friend WithEvents BTimer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LTipoRegistro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChDestararUnidades As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChFijarUds As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LCajasPalet As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLCodArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LCodArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LParte As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLParte As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTaraDefecto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BArticulo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSetup As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' FlyoutPanel1 hosts FlyoutPanelControl1. The child controls are placed inside that control,
    ''' not directly inside the flyout.
    ''' </summary>
    Friend WithEvents FlyoutPanel1 As DevExpress.Utils.FlyoutPanel
    Friend WithEvents FlyoutPanelControl1 As DevExpress.Utils.FlyoutPanelControl
    Friend WithEvents BOcultarSetup As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LNumeroReintentos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BMilisegundos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BReintentos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMilisegundosReintento As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LMilisegundos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TReintentos As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LRellenando As Windows.Forms.Label
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChPesoManual As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LNombreArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLineaParte As DevExpress.XtraEditors.LabelControl


#Region "CONSTRUCTORES"
    ''' <summary>
    ''' Holds the default value of its type until the code assigns it.
    ''' </summary>
    Private _tipoRegistroDefecto As __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro

    ''' <summary>
    ''' Boolean field, so it starts as False.
    ''' </summary>
    Private _RellenandoLogistica As Boolean

    ''' <summary>
    ''' True once the scales have loaded (IniciarBasculas).
    ''' </summary>
    Private _basculasCargadas As Boolean


#End Region


#Region "GESOCX EVENTS"

    ''' <summary>
    ''' Each event is raised with RaiseEvent. Handlers run one after another on the caller's thread,
    ''' in the order they subscribed. If nothing has subscribed, RaiseEvent does nothing, so raising
    ''' an event never requires a check for listeners.
    ''' </summary>
    Public Event TipoRegistro_Changed As TipoRegistro_ChangedEventHandler
    Public Event TipoPalet_Changed As TipoPalet_ChangedEventHandler
    Public Event TaraPalet_Changed As TaraPalet_ChangedEventHandler
    Public Event NumeroPalets_Changed As NumeroPalets_ChangedEventHandler
    Public Event TipoCaja_Changed As TipoCaja_ChangedEventHandler
    Public Event TaraCaja_Changed As TaraCaja_ChangedEventHandler
    Public Event TaraTapa_Changed As TaraTapa_ChangedEventHandler
    Public Event NumeroCajas_Changed As NumeroCajas_ChangedEventHandler
    Public Event NumeroFlejes_Changed As NumeroFlejes_ChangedEventHandler
    Public Event TaraUnidad_Changed As TaraUnidad_ChangedEventHandler
    Public Event NumeroUnidadesDato_Changed As NumeroUnidadesDato_ChangedEventHandler
    Public Event EsPesoFijo_Changed As EsPesoFijo_ChangedEventHandler
    Public Event CodArticulo_Changed As CodArticulo_ChangedEventHandler
    Public Event Parte_Changed As Parte_ChangedEventHandler
    Public Event LineaParte_Changed As LineaParte_ChangedEventHandler
    Public Event PesoNetoUdMedio_changed As PesoNetoUdMedio_changedEventHandler
    Public Event PesoNetoUdMin_changed As PesoNetoUdMin_changedEventHandler
    Public Event PesoNetoUdMax_changed As PesoNetoUdMax_changedEventHandler
    Public Event PesoBrutoVisor_changed As PesoBrutoVisor_changedEventHandler

    ''' <summary>
    ''' Declared separately from the palet, caja, tapa and unidad tara events, so a listener for one
    ''' of those events does not receive Tara_Changed unless it also subscribes to it.
    ''' </summary>
    Public Event Tara_Changed As Tara_ChangedEventHandler


#End Region


End Class
