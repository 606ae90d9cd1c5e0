' Declares the labels, text boxes and buttons of this partial form class as public WithEvents
' fields, so any method in the class with a Handles clause naming one of them receives that
' control's events.
Imports System.Data.SqlClient
Imports StrControles.BusquedaGrid
Imports StrLib.StrLib

Partial Public Class FAlbVEditar
    Inherits System.Windows.Forms.Form

#Region " Definiciones "

#End Region

    ''' <summary>
    ''' Reassigning any of these WithEvents fields moves its Handles-bound handlers from the old
    ''' control to the new one.
    ''' </summary>
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents L_L_1 As System.Windows.Forms.Label
    Public WithEvents L_L_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Being Public, these text boxes can be read or written from outside the form.
    ''' </summary>
    Public WithEvents TRefTercero As System.Windows.Forms.TextBox
    Public WithEvents L_L_20 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TPDescuento As System.Windows.Forms.TextBox
    Public WithEvents L_L_18 As System.Windows.Forms.Label
    Public WithEvents L_L_22 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents L_L_16 As System.Windows.Forms.Label
    Public WithEvents L_L_21 As System.Windows.Forms.Label
    Public WithEvents TTransporte As System.Windows.Forms.TextBox
    Public WithEvents L_L_14 As System.Windows.Forms.Label
    Public WithEvents TFPago As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each button here is declared beside its matching text box: BCondiciones with TCondiciones,
    ''' BFPago with TFPago, BTarifa with TTarifa.
    ''' </summary>
    Public WithEvents BCondiciones As System.Windows.Forms.Button
    Public WithEvents TCondiciones As System.Windows.Forms.TextBox
    Public WithEvents TDiaPago As System.Windows.Forms.TextBox
    Public WithEvents BFPago As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TTarifa As System.Windows.Forms.TextBox
    Public WithEvents BTarifa As System.Windows.Forms.Button
    Public WithEvents LImpRE As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields are Labels, not text boxes, so users cannot type into them.
    ''' </summary>
    Public WithEvents LMotivoModificacion As System.Windows.Forms.Label
    Public WithEvents LFechaModificacion As System.Windows.Forms.Label
    Public WithEvents LModificadoPor As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents LFechaCrea As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents LUsuario As System.Windows.Forms.Label
End Class
