' Declares the controls and private state of a Windows Forms window: a status strip with a label,
' a toolbar button, a tooltip, a two-page tab control, a group box and a checkbox.
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FAlbVComparativos
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of this partial class handle these controls' events through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabC As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents GrCampos As GroupBox
    Friend WithEvents ChCentros As CheckBox

    ''' <summary>
    ''' These fields start at their defaults (zero, Nothing and False) until code sets them.
    ''' </summary>
    Private _TipoLista As Integer
    Private _sDiv As String
    Private _FormatoM As String
    Private _UltimaSql As String
    Private _FormCargado As Boolean

End Class
End Namespace
