' Declares menu items and private state for a Windows Forms window in a designer partial class: a
' string and an XtraGridManager each for MP and PT, printer settings, an event holder, an order
' string and a Boolean flag.
Imports DorraLor
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FAlmacen
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms

    Friend WithEvents OperacionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportarRegistrosSGIMenuItem As ToolStripMenuItem
    Friend WithEvents MapaMenuItem As ToolStripMenuItem

    Public z_UbicacionPorDefecto As String
    Private _UltimaSqlMP As String
    Private _UltimaSqlPT As String
    Private _FormularioCargado As Boolean
    Private _Eventos As SW.Form.__Eventos
    Private _PSettings As Drawing.Printing.PrinterSettings
    Private _Orden As String
    Private _Grid_MP As XtraGridManager
    Private _Grid_PT As XtraGridManager
End Class
End Namespace
