' Declares the fields of a Windows Forms form class: toolbar buttons, DevExpress panels, check
' boxes, memo and button editors, labels, and four plain state fields. No logic runs here, and
' because the class is Partial, these members join any other part of the class declared under the
' same name.
Imports StrLib.StrLib

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FMatVPartidaLinea
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods of this class bind to these controls through Handles clauses,
    ''' and those bindings follow the new object whenever a field is reassigned.
    ''' </summary>
    Friend WithEvents TSB_IncEditar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_IncBorrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Decomisos As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelDecTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChPiel As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChCabeza As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChDigestivo As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChCorazon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChRinon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChPulmon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChHigado As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChCanalIntervenida As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents PanelTopIntervencion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BLiberar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BIntervenir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TMotivoIntervencion As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TFechaLiberacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TFechaIntervencion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents LUsuarioLiberacion As System.Windows.Forms.Label
    Friend WithEvents LUsuarioIntervencion As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so any code holding a reference to the form can read or set these integers.
    ''' </summary>
    Public z_Partida As Integer
    Public z_Linea As Integer
    ''' <summary>
    ''' Private state with no initializer, so it starts as False and Nothing respectively.
    ''' </summary>
    Private _EsNueva As Boolean
    Private _UltimaLectura As String

End Class
End Namespace
