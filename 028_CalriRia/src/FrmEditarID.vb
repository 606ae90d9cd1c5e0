' Declares the designer half of a DevExpress XtraForm: a components container, two group controls,
' text edits with their labels, and three private fields holding a core object, an identifier
' string and a data row. The controls are Friend, so code in the same assembly can reach them, and
' WithEvents, so this class can bind their events with Handles clauses.
Imports DevExpress.Data.Filtering.Helpers
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports StrConfig
Imports ZalsaNia
Imports StrGeneradorArchivos
Imports NorsaNia
Imports StrSincro

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmEditarID
    Inherits DevExpress.XtraEditors.XtraForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TNombreArticuloCaja As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl36 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TArticuloCaja As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl39 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCodCaja As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNombreArticuloPalet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl35 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TArticuloPalet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl34 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCodPalet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GrDatosAdicionales As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' This is a TextEdit rather than a date editor, so its value is held and read as text.
    ''' </summary>
    Friend WithEvents TFechaCongelacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LFechaCongelacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLote2Origen As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TLineaProdOrigen As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl42 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl44 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TLote2Destino As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TLineaProdDestino As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl43 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' None of these fields has an initializer, so each is Nothing until assigned.
    ''' </summary>
    Private _core As __Core
    Private _id As String
    ''' <summary>
    ''' A DataRow belongs to its table, so changes made through this reference change that table's
    ''' row.
    ''' </summary>
    Private _dr As DataRow

End Class
