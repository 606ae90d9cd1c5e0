' Declares form-level state for FAlbVLista: two grid managers, the last SQL and filter text, an
' action code, format strings, a dynamic-table form and a loading flag.
Imports DorraLor

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FAlbVLista
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend, so any type in the same assembly can read or set these two values.
    ''' </summary>
    Friend _VerAlbaranes As Boolean
    Friend _CodFactura As String
    Dim _StrGrid As XtraGridManager
    Dim _StrGridLin As XtraGridManager

    Dim Eventos As SW.Form.__Eventos
    Private _UltimaSql As String
    Private _UltimoFiltro As String
    Dim Accion As Integer
    Dim sDiv As String
    Dim FormatoM As String
    Dim _graficoTraza As __GraficoTrazabilidadDocs

    Dim Cargando As Boolean
    Dim _FormuTablaDinamica As FTablaDinamica
End Class
End Namespace
