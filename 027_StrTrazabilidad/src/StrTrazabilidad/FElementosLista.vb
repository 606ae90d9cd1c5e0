' Declares part of a designer-generated Windows Forms form, holding its controls, public setting
' fields and private state such as the last SQL text, the last filter, a loaded flag and a grid
' manager.
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FElementosLista
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents ChAgruparTipoRegistro As CheckBox
    Friend WithEvents GrDatos As GroupBox
    Friend WithEvents TTipoRegistro As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolStripSeparator35 As ToolStripSeparator
    Friend WithEvents VerPaletMenuItem As ToolStripMenuItem

    Friend WithEvents DeclararLotesEnSGIMenuItem As ToolStripMenuItem

    Public FiltroInicial As String
    Public FinalizarAlCerrar As Boolean
    Public z_CodigoListado As String

    Private UltimaSql As String
    Private _FormCargado As Boolean
    Private _UltimoFiltro As String

    Private _StrGrid As DorraLor.XtraGridManager

End Class
End Namespace
