Namespace StrTrazabilidad
Partial Public Class FFra
    Inherits System.Windows.Forms.Form

    Public Sub New()
        colorCambio = System.Drawing.Color.DarkBlue
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents StrPanelCabecera As StrControles.StrPanel
    Friend WithEvents StrPanelTotales As StrControles.StrPanel
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Public WithEvents BGrabar As System.Windows.Forms.Button
    Public WithEvents BImprimir As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TSerie As System.Windows.Forms.TextBox
    Public WithEvents LNumeroD As System.Windows.Forms.Label
    Public WithEvents LCodigo As System.Windows.Forms.Label
    Public WithEvents LDoc As System.Windows.Forms.Label
    Public WithEvents L_L_0 As System.Windows.Forms.Label
    Public WithEvents BCentro As System.Windows.Forms.Button
    Public WithEvents BFecha As System.Windows.Forms.Button
    Public WithEvents LSerie As System.Windows.Forms.Label
    Public WithEvents L_L_3 As System.Windows.Forms.Label
    Public WithEvents L_L_2 As System.Windows.Forms.Label
    Friend WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents TTercero As System.Windows.Forms.TextBox
    Public WithEvents BTercero As System.Windows.Forms.Button
    Public WithEvents BTipoTercero As System.Windows.Forms.Button
    Public WithEvents LCentro As System.Windows.Forms.Label
    Public WithEvents LTipo As System.Windows.Forms.Label
    Public WithEvents BNuevoTercero As System.Windows.Forms.Button
    Friend WithEvents TCentro As System.Windows.Forms.TextBox
    Public WithEvents LTercero As System.Windows.Forms.Label
    Public WithEvents LEstado As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LFormaPago As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LReferenciaTercero As System.Windows.Forms.Label
    Public WithEvents LAgencia As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents LCaja As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents BCalc As System.Windows.Forms.Button
    Public WithEvents L_L_4 As System.Windows.Forms.Label
    Public WithEvents LBase As System.Windows.Forms.Label
    Public WithEvents LIva As System.Windows.Forms.Label
    Public WithEvents LLlevaIva As System.Windows.Forms.Label
    Public WithEvents L_L_5 As System.Windows.Forms.Label
    Public WithEvents LRec As System.Windows.Forms.Label
    Public WithEvents LLLevaRec As System.Windows.Forms.Label
    Public WithEvents L_L_9 As System.Windows.Forms.Label
    Public WithEvents LTipoRet As System.Windows.Forms.Label
    Public WithEvents LRetencion As System.Windows.Forms.Label
    Public WithEvents L_L_6 As System.Windows.Forms.Label
    Public WithEvents LDivisa As System.Windows.Forms.Label
    Public WithEvents LTotalFra As System.Windows.Forms.Label
    Public WithEvents BBorrarLinea As System.Windows.Forms.Button
    Public WithEvents BEditar As System.Windows.Forms.Button
    Public WithEvents BImpAlb As System.Windows.Forms.Button
    Public WithEvents BDetalles As System.Windows.Forms.Button
    Public WithEvents BLineas As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LvLineas As System.Windows.Forms.ListView
    Public WithEvents BTipo As System.Windows.Forms.Button
    Public WithEvents LPtoVerde As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents BEditarCabecera As System.Windows.Forms.Button
    Public WithEvents BEditarPie As System.Windows.Forms.Button
    Public WithEvents BPie As System.Windows.Forms.Button
    Public WithEvents TRectifica As System.Windows.Forms.TextBox
End Class
End Namespace
