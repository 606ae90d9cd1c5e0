' Holds the state and controls of the main Windows Forms window as a designer-generated partial
' class. Private fields keep a database object, a database name, a metadata table and a bitmap,
' and all start as Nothing or an empty string reference until assigned. Every control is declared
' WithEvents, so any Handles clause in the class binds to its events, and assigning a new control
' to a field moves those bindings to it.
Imports StrL.Utils.TcpIp

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim is Private, so only code in FMain can reach this field.
    ''' </summary>
    Dim db As SW.__DB
    Dim _BaseDatos As String
    ''' <summary>
    ''' Starts as Nothing, so any read must come after something assigns a table.
    ''' </summary>
    Dim _DtMetaData As DataTable

    ''' <summary>
    ''' Bitmap wraps an image resource and implements IDisposable.
    ''' </summary>
    Dim _img As Bitmap
    ''' <summary>
    ''' Disposing this container disposes each component that was added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Text boxes and labels are paired by name, as TOperaciones with LLOperaciones.
    ''' </summary>
    Friend WithEvents TOperaciones As TextBox
    Friend WithEvents LLOperaciones As Label
    Friend WithEvents TAgenteTcpRespuesta As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents ChEco As CheckBox
    Friend WithEvents LBits As Label
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents BImpresoraPredeterminar As Button
    Friend WithEvents CoImpresoras As ComboBox
    Friend WithEvents BGenerarPDF As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents BSeleccionBotones As Button
    Friend WithEvents BPreguntarValores As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents LJustificar As Label
    Friend WithEvents BEjecutarNet As Button
    Friend WithEvents BServicios As Button
    Friend WithEvents Button3 As Button
    ''' <summary>
    ''' A marquee progress bar animates without a value, which suits work of unknown length.
    ''' </summary>
    Friend WithEvents MarqueeBC As DevExpress.XtraEditors.MarqueeProgressBarControl
    Friend WithEvents GrXML As GroupBox
    Friend WithEvents BImportarXML As Button
    Friend WithEvents BInsertarDesdeExcel As Button
    Friend WithEvents TSB_MostrarRegistro As ToolStripButton
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents BAccessReparar As Button
    Friend WithEvents BAccessCompactar As Button
    Friend WithEvents BInstruccionSql As Button
    Friend WithEvents BEjecutarShell As Button
    Friend WithEvents StrSearchLookupEdit1 As DorraLor.StrSearchLookupEdit
    Friend WithEvents BCompararBBDD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabPageTestControles As TabPage
    Friend WithEvents BTest_SW_DaraMensaje As Button
    Friend WithEvents GrNumeroEnLetra As GroupBox
    Friend WithEvents Label43 As Label
    Friend WithEvents TNumeroDecimales As TextBox
    Friend WithEvents CoIdioma As ComboBox
    Friend WithEvents TNumeroALetra As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents LNumeroALetra As Label
    Friend WithEvents TabControl3 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents LVentana As Label
    Friend WithEvents BVentana As Button
    Friend WithEvents BMFecha As Button
    ''' <summary>
    ''' MaskedTextBox accepts only characters that fit its Mask property.
    ''' </summary>
    Friend WithEvents TMFecha As MaskedTextBox
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents LInputBoxTexto As TextBox
    Friend WithEvents BInputBoxFecha As Button
    Friend WithEvents BInputBoxNumero As Button
    Friend WithEvents BInputBoxTexto As Button
    Friend WithEvents Label45 As Label
    Friend WithEvents TFecha As TextBox
    Friend WithEvents BFecha As Button
    Friend WithEvents TabControles As TabPage
    Friend WithEvents TabControl4 As TabControl
    Friend WithEvents TabVarios As TabPage
    ''' <summary>
    ''' Declared WithEvents like the rest, so replacing this combo box rebinds its handlers.
    ''' </summary>
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents BSituarCombo As Button
    Friend WithEvents Label46 As Label
End Class
