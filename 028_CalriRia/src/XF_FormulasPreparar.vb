' Declares the designer-managed half of a DevExpress XtraForm: parallel button, text, label, check
' and panel controls for an MP side and a PT side, a close-and-repeat button and a StrEtiquetado
' control. It also declares private fields for a core object, formulas, a formula code, a
' quantity, three grid managers and a location code. The designer's component container is
' released when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_FormulasPreparar
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposal of the container happens only on an explicit Dispose call, not from a
        ' finalizer, and only when a container was created, because components can be Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether or not the container existed, so the base form still releases its own
        ' resources and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The MP and PT controls mirror each other: a gross button, a tare text box with set and zero
    ''' buttons, a net label and an accumulate check box on each side.
    ''' </summary>
    Friend WithEvents BBrutoMP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChAlmacenEspecias As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LCodUbicacionEspecias As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChAcumularPesosMP As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNetoMP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTaraCeroMP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTaraMP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BTaraMP As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelPesoMP As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelPesoPT As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChAcumularPesosPT As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTaraPT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTaraPT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LNetoPT As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BTaraCeroPT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TBrutoPT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BBrutoPT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCerrarRepetir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents StrEtiquetado1 As StrEtiquetado

    ''' <summary>
    ''' Nothing in this half of the class assigns these fields, so until other code sets them they
    ''' hold Nothing, or zero for the Double.
    ''' </summary>
    Private _core As __Core
    Private _Formulas As __Core.__Empresa.__Formulas
    Private _codigoFormula As String
    Private _CantidadPreparar As Double
    Private _strGridMP As DorraLor.XtraGridManager
    Private _strGridPT As DorraLor.XtraGridManager
    Private _strGridFifo As DorraLor.XtraGridManager
    Private _codubicacionEspecias As String

End Class
