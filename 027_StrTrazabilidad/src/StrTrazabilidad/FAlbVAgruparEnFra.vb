' Declares the designer-managed half of a partial Windows Forms class: the dialog's controls plus
' a few state fields. Every control is a Friend WithEvents field, so handlers elsewhere in the
' class can bind to it with Handles clauses, and those handlers follow the new object if the field
' is reassigned.
Imports System.ComponentModel
Imports DorraLor
Imports NorsaNia
Imports CalriRia


Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbVAgruparEnFra
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Friend WithEvents Label15 As Label
    Friend WithEvents BFacturar As Button
    Friend WithEvents LImporte_0 As Label
    Friend WithEvents L_L_0 As Label
    Friend WithEvents ChDirCentro As CheckBox
    Friend WithEvents FrT As GroupBox
    Friend WithEvents OObs_1 As RadioButton
    Friend WithEvents OObs_0 As RadioButton
    Friend WithEvents ChObsImp As CheckBox
    Friend WithEvents ChKg As CheckBox
    Friend WithEvents ChImprimir As CheckBox
    Friend WithEvents LCliente As Label
    Friend WithEvents CoFechaFra As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents OCliente_3 As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents CoDelegacion As ComboBox
    Friend WithEvents CoEsPe As ComboBox
    Friend WithEvents Label17 As Label

    Friend WithEvents OClienteFicha As RadioButton
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_RehacerLista As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSB_Cerrar As ToolStripButton
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents BAgencia As Button
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents ChDescripcionLineas As CheckBox
    Friend WithEvents Label22 As Label
    Friend WithEvents TNumero As TextBox
    Friend WithEvents ChAlbaranesCero As CheckBox

#Region "Declaraciones"
    ''' <summary>
    ''' Both fields start with their language defaults, False and Nothing, until code assigns them.
    ''' </summary>
    Private _Iniciando As Boolean
    Private _UltimaSql As String

    ''' <summary>
    ''' Unlike the fields above, this one is Public, so code outside the form can set it; it reads
    ''' False until set.
    ''' </summary>
    Public _FinalizarAlCerrar As Boolean

#End Region

End Class
End Namespace
