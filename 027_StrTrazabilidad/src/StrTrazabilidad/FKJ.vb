' Declares the controls and state fields of a Windows Forms form. The class is partial, so these
' members merge with its other declarations.
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FKJ
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause receive these controls' events, and Friend
    ''' limits access to this assembly.
    ''' </summary>
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ChLoteAsignado As System.Windows.Forms.CheckBox
    Friend WithEvents ChMantenerKjOrder As System.Windows.Forms.CheckBox
    Friend WithEvents ChNoDividir As System.Windows.Forms.CheckBox
    Friend WithEvents BEvdebexDestinosGrupos As System.Windows.Forms.Button

    Private _UltimaSql As String
    Private _Activado As Boolean
    ''' <summary>
    ''' Public, unlike the underscore fields, so callers can set it directly.
    ''' </summary>
    Public z_Filtro As String
    Private _panelEtiquetado As CalriRia.__Core.__Utilidades.__Etiquetado.__PanelEtiquetado
    Public z_Accion As FKJ.Accion
End Class
End Namespace
