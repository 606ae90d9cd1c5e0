' Holds the working state of a DevExpress XtraForm whose controls are managed by the Windows Forms
' designer, as the DesignerGenerated attribute marks. The form has check boxes, text boxes, radio
' buttons, group boxes, labels and a StrEtiquetado control, plus string, boolean and date fields
' and a public ListaNuevoElemento event. None of these members has an initializer, so each starts
' as Nothing, False or the default Date until other code assigns it.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmOpLector
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these controls are declared WithEvents, Handles clauses in the class can bind to
    ''' their events, and assigning a new instance to one of these fields moves those handlers onto
    ''' the new control.
    ''' </summary>
    Friend WithEvents ChPesoMedioArticulo As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents L_ExpLectorPesoMedio As System.Windows.Forms.Label
    Friend WithEvents TTolerancia As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TPesoMedio As System.Windows.Forms.TextBox
    Friend WithEvents ChComprobarPeso As System.Windows.Forms.CheckBox
    Friend WithEvents GrComprobarCaducidad As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TVidaMinima As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TDiasCaducidad As System.Windows.Forms.TextBox
    Friend WithEvents ChComprobarCaducidad As System.Windows.Forms.CheckBox
    Friend WithEvents GrOpcExpe1 As System.Windows.Forms.GroupBox
    Friend WithEvents RaExpeSelLinea As System.Windows.Forms.RadioButton
    Friend WithEvents TExpeNuevaLineaArticulo As System.Windows.Forms.TextBox
    Friend WithEvents RaExpeNuevaIgnorar As System.Windows.Forms.RadioButton
    Friend WithEvents RaExpeNuevaLineaArticulo As System.Windows.Forms.RadioButton
    Friend WithEvents RaExpeNuevaBloquear As System.Windows.Forms.RadioButton
    Friend WithEvents RaExpeNuevaLinea As System.Windows.Forms.RadioButton
    Friend WithEvents L_Palet_PedirPesoBruto As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a custom StrEtiquetado type rather than a standard control, but as a WithEvents
    ''' field its events can be handled in the same way as the Windows Forms controls.
    ''' </summary>
    Friend WithEvents StrEtiquetado1 As StrEtiquetado
    Friend WithEvents ChComprobarEan13 As System.Windows.Forms.CheckBox
    Friend WithEvents ChComprobarDatamatrix As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BComprobarLoteBloqueadoSTR As System.Windows.Forms.Button
    Friend WithEvents ChComprobarLotesBloqueadosSTR As System.Windows.Forms.CheckBox
    Friend WithEvents GrBloqueoLotesSGI As System.Windows.Forms.GroupBox
    Friend WithEvents BComprobarLoteBloqueadoSGI As System.Windows.Forms.Button
    Friend WithEvents ChComprobarLotesBloqueadosSGI As System.Windows.Forms.CheckBox
    Friend WithEvents ChComprobarPedidoPreasignado As System.Windows.Forms.CheckBox
    Friend WithEvents GrComprobarFechaProd As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TDias As System.Windows.Forms.TextBox
    Friend WithEvents ChComprobarFecha As System.Windows.Forms.CheckBox
    Friend WithEvents GrPalets As System.Windows.Forms.GroupBox
    Friend WithEvents ChPedirPesoBrutoPalet As System.Windows.Forms.CheckBox
    Friend WithEvents ChEtiDatosProcesados As System.Windows.Forms.CheckBox

#Region "Declaraciones"
    ''' <summary>
    ''' At class level, Dim declares Private fields, so this block can only be reached from code
    ''' inside FrmOpLector, across all of its partial declarations.
    ''' </summary>
    Dim _core As __Core
    ''' <summary>
    ''' Both flags start False, so any check on them reads False until code in the class sets them.
    ''' </summary>
    Dim _formActivado As Boolean
    Dim _formCargado As Boolean
    Dim _Eventos As SW.Form.__Eventos
    'Pedido en curso 
    Dim _CodPedidoActual As String
    Dim _CodPedidoActualOri As String
    Dim _CodTerceroActual As String
    Dim _UbicacionActual As String

    Dim _lecturaInicial As String
    Dim _Ean128FechaCad As String
    Dim _Ultimo As String
    Dim _UltimoArticulo As String
    Dim _UltimoPalet As String
    Dim _CodArticuloPalet As String
    Dim _ExpLectorUsarBuffer As Boolean
    Dim _iniciarMini As Boolean
    ''' <summary>
    ''' Until it is assigned, this field holds Date.MinValue rather than Nothing, so any comparison
    ''' against it sees that minimum date.
    ''' </summary>
    Dim _PedidoFechaEntrega As Date

    Dim _noIncrementarPalet As Boolean
    Dim _codArtDatamatrix As String
    Dim _codArtEan13 As String

    ''' <summary>
    ''' The type is nested inside __Core.__Utilidades.__Etiquetado, and the field stays Nothing
    ''' until an instance is assigned.
    ''' </summary>
    Dim _panelEtiquetado As __Core.__Utilidades.__Etiquetado.__PanelEtiquetado

    'Declaro el evento 
    Public Event ListaNuevoElemento As ListaNuevoElementoEventHandler

#End Region

End Class
