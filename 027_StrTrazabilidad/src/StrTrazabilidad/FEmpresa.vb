' Declares a designer-generated Windows Forms form as a partial class: a components container, the
' form's controls held as WithEvents fields (radio buttons, text boxes, combo boxes, labels and
' group boxes), and three fields for form state. Because every control is declared WithEvents,
' event handlers elsewhere in the partial class can attach to them through Handles clauses.
Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FEmpresa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer-created components. Because it is an IContainer, disposing it
    ''' disposes every component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents means any method with a Handles clause for one of these controls is attached when
    ''' the field is assigned. Reassigning the field detaches it from the old control and attaches
    ''' it to the new one.
    ''' </summary>
    Friend WithEvents RaTarifaCFechaSistema As RadioButton
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents RaTarifaVFechaDoc As RadioButton
    Friend WithEvents RaTarifaVFechaPedido As RadioButton
    Friend WithEvents RaTarifaVFechaStr As RadioButton
    Friend WithEvents RaTarifaVFechaSistema As RadioButton
    Friend WithEvents TTarifaCFecha As TextBox
    Friend WithEvents TTarifaVFecha As TextBox
    Friend WithEvents GrVarios As GroupBox
    Friend WithEvents CoComercialInterno As ComboBox
    Friend WithEvents Label49 As Label
    Friend WithEvents CoAgente3 As ComboBox
    Friend WithEvents Label48 As Label
    Friend WithEvents CoAgente2 As ComboBox
    Friend WithEvents Label47 As Label
    Friend WithEvents CoCentroCoste As ComboBox
    Friend WithEvents Label46 As Label
    Friend WithEvents CoAgente As ComboBox
    Friend WithEvents Label50 As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents CoTipoOperacionCompra As ComboBox
    Friend WithEvents Label53 As Label
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents Label55 As Label
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents Label58 As Label
    Friend WithEvents ComboBox13 As ComboBox
    Friend WithEvents Label59 As Label
    Friend WithEvents ComboBox14 As ComboBox
    Friend WithEvents Label60 As Label
    Friend WithEvents ComboBox15 As ComboBox
    Friend WithEvents Label61 As Label
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents CoTipoOperacionVenta As ComboBox
    Friend WithEvents Label63 As Label
    Friend WithEvents CoTipoIvaCompras As ComboBox
    Friend WithEvents Label51 As Label
    Friend WithEvents CoTipoIvaVentas As ComboBox
    Friend WithEvents Label54 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents TDiasFechaMinima As TextBox
    Friend WithEvents Label52 As Label
    Friend WithEvents TDiasFechaMaxima As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents TTipoContable As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label62 As Label
    Friend WithEvents GroupBox17 As GroupBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label64 As Label

    ''' <summary>
    ''' Public, so code outside the form can set or read it directly. Nothing here initialises it,
    ''' so it starts as Nothing.
    ''' </summary>
    Public z_Empresa As String
    ''' <summary>
    ''' Dim at class level makes this field Private. As a Boolean it starts as False.
    ''' </summary>
    Dim _Rellenando As Boolean
    ''' <summary>
    ''' Private reference that stays Nothing until assigned.
    ''' </summary>
    Private _FormDatos As DorraLor.__XtraForm.__Datos
End Class
End Namespace
