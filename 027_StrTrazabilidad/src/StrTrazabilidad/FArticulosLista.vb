' Declares part of a Windows Forms form whose fields hold DevExpress grids, toolbar and menu
' items, a split container, private flags, query and filter text, three grid managers and a date;
' no logic runs here, so every field starts at its type's default.
Imports DorraLor

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FArticulosLista
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers with Handles clauses follow these controls, so assigning a new
    ''' instance to one of them moves its event bindings to the new object.
    ''' </summary>
    Friend WithEvents TTipo As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents GridFamilias As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TsbVerFamilias As System.Windows.Forms.ToolStripButton
    Friend WithEvents GridTipos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChVerFamilias As System.Windows.Forms.CheckBox
    Friend WithEvents TiposAuxMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BTareasPtes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TiposArticuloEscandalloMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArtSustitutivosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitCVinculos As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents VariantesArtActualMenuItem As ToolStripMenuItem
    Friend WithEvents VariantesMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Public, so callers can set it before showing the form; like the other Boolean fields it
    ''' starts False.
    ''' </summary>
    Public FinalizarAlCerrar As Boolean
    Private _UsarDiaConsumoPref As Boolean
    Private _FormularioCargado As Boolean
    Private _UltimaSql As String

    ''' <summary>
    ''' The three permission flags and the total-permission flag start False.
    ''' </summary>
    Private _PermisosNuevo As Boolean
    Private _PermisosEditar As Boolean
    Private _PermisosBorrar As Boolean

    Private _PermisosTotales As Boolean


    Private _UltimoFiltro As String
    Private _StrGrid As XtraGridManager
    Private _StrGridFamilias As XtraGridManager
    Private _StrGridTipos As XtraGridManager


    ''' <summary>
    ''' Until assigned it holds Date.MinValue, the default for Date.
    ''' </summary>
    Private _fechaComprobacionTareasPtes As Date

End Class
End Namespace
