' Declares part of a designer-generated Windows Forms form with two groups of controls, one for
' half-carcass weighing and one for intervention, plus private fields for the last id, the last
' order and a labeling panel. It contains no logic. Because the controls are declared WithEvents,
' methods with Handles clauses can bind to their events.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.DXErrorProvider
Imports DevExpress.XtraGrid.Views.Grid
Imports DorraLor
Imports StrGeneradorArchivos.ElementosExcel
Imports StrGeneradorArchivos.Excel
Imports StrTrazabilidad.__Interfases
Imports StrTrazabilidad.__Maestros
Imports StrTrazabilidad.__Seleccion
Imports CalriRia.StrProduccion.__DefinicionesMaterias
Imports CalriRia.StrProduccion.__Recepciones.__ControlProcesos
Imports CalriRia.__Core.__Utilidades

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FMatVClasificacion
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The controls ending in 1 and 2 form two parallel sets, each made of a text box, a combo box
    ''' and two labels.
    ''' </summary>
    Friend WithEvents TabPesoMediasCanales As TabPage
    Friend WithEvents GrMediasCanales As GroupBox
    Friend WithEvents ChMediasCanales As CheckBox
    Friend WithEvents LNetoT As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents LNeto2 As Label
    Friend WithEvents TBruto2 As TextBox
    Friend WithEvents LMedia2 As Label
    Friend WithEvents CoTara2 As ComboBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents LNeto1 As Label
    Friend WithEvents TBruto1 As TextBox
    Friend WithEvents LMedia1 As Label
    Friend WithEvents CoTara1 As ComboBox
    Friend WithEvents Label20 As Label
    Friend WithEvents LProgramaCalidad As Label
    Friend WithEvents LAnimalesPartida As Label
    Friend WithEvents EditarRegistroMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The intervention controls are two date ButtonEdits, a MemoEdit for the reason, two user
    ''' labels and the button.
    ''' </summary>
    Friend WithEvents TabPageIntervencion As TabPage
    Friend WithEvents BIntervenir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LUsuarioLiberacion As Label
    Friend WithEvents LUsuarioIntervencion As Label
    Friend WithEvents TMotivoIntervencion As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents Label37 As Label
    Friend WithEvents TFechaLiberacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label36 As Label
    Friend WithEvents TFechaIntervencion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label35 As Label

    ''' <summary>
    ''' Until assigned, _UltimoId defaults to Nothing and _UltimoOrden defaults to 0.
    ''' </summary>
    Private _UltimoId As String
    Private _UltimoOrden As Integer

    ' Etiqueteta
    Private _panelEtiquetado As __Etiquetado.__PanelEtiquetado

End Class
End Namespace
