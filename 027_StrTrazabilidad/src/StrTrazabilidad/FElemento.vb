' Declares the controls and state fields of a Windows Forms form, as one declaration of a Partial
' class that other declarations of FElemento can add to. The window is made of a TabControl with
' several TabPages, many label and text box pairs, combo boxes, buttons, group boxes, a status
' strip and a DevExpress grid. Every control is a Friend WithEvents field, so handlers written
' with Handles clauses anywhere in the class bind to whatever instance the field holds at the
' time. A few private fields keep per-instance state, and two public string fields are open for
' calling code to set directly.
Imports System.Data.SqlClient
Imports StrLib.General_Module
Imports GeneralModule
Imports NorsaNia.ListadoSubfamilias_Module
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Tile
Imports System.ComponentModel
Imports DrameZa
Imports DorraLor
Imports StrText
Imports CalriRia

Namespace StrTrazabilidad
Partial Public Class FElemento
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to any of these WithEvents fields detaches Handles-bound handlers
    ''' from the previous control and attaches them to the new one. Setting such a field to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents TabC As TabControl
    Friend WithEvents Label1 As Label
    Friend WithEvents LId As Label
    Friend WithEvents TabCompra As TabPage
    Friend WithEvents TabAlmacen As TabPage
    Friend WithEvents TabProduccion As TabPage
    Friend WithEvents TabVenta As TabPage
    Friend WithEvents TabVarios As TabPage
    Friend WithEvents BAceptar As Button
    Friend WithEvents BCancelar As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TIdCorto As TextBox
    Friend WithEvents BId As Button
    Friend WithEvents TCodArticulo As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents BCodArticulo As Button
    Friend WithEvents LArticulo As Label
    Friend WithEvents LFamiliaL As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents CoUd As ComboBox
    Friend WithEvents TPesoBruto As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TTara As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TUds As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents CoTipoPrecio As ComboBox
    Friend WithEvents LTipoPrecio As Label
    Friend WithEvents TFamilia As TextBox
    Friend WithEvents LFamilia As Label
    Friend WithEvents TabOrigen As TabPage
    Friend WithEvents TabTrazabilidad As TabPage
    Friend WithEvents Label9 As Label
    Friend WithEvents TDestino As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents TLinPedidoCompra As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TFechaRecepcion As TextBox
    Friend WithEvents TCodPedidoCompra As TextBox
    Friend WithEvents TProveedor As TextBox
    Friend WithEvents TPrecioCompra As TextBox
    Friend WithEvents TCodUbicacion As TextBox
    Friend WithEvents LUbicacion As Label
    Friend WithEvents BCambios As Button
    Friend WithEvents TFechaUbicacion As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents TMarca As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents TFechaEntrada As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents TLote As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents TPartidaT As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents TLote2 As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents TSeriePr As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents TFechaProduccion As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents TFechaCad As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents TFechaPref As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents CoEstado As ComboBox
    Friend WithEvents BCopiar As Button
    Friend WithEvents TCantidadOrigen As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents BFamilia As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents LEstado As Label
    Friend WithEvents BVerDestino As Button
    Friend WithEvents BVerOrigen As Button
    Friend WithEvents CoDestino As ComboBox
    Friend WithEvents TOrigen As TextBox
    Friend WithEvents CoOrigen As ComboBox
    Friend WithEvents TCliente As TextBox
    Friend WithEvents BCliente As Button
    Friend WithEvents LClienteNombre As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label31 As Label
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label32 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label33 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents Label36 As Label
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents TPrecioVenta As TextBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label37 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label38 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents BIdOrigen As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents BRomaneo As Button
    Friend WithEvents BIdPartida As Button
    Friend WithEvents TRomaneo As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents TIdPartida As TextBox
    Friend WithEvents Label40 As Label
    Friend WithEvents TIdOrigen As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label43 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label44 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label48 As Label
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label45 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents TextBox21 As TextBox
    ''' <summary>
    ''' ToolStripStatusLabel is a ToolStripItem, not a Control, so LBloqueado, ToolStripStatusLabel1
    ''' and LTabla can only be shown inside a ToolStrip such as this StatusStrip.
    ''' </summary>
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents LBloqueado As ToolStripStatusLabel
    Friend WithEvents BDatosProcesados As Button
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents LTabla As ToolStripStatusLabel
    Friend WithEvents Label50 As Label
    ''' <summary>
    ''' GridControl is the DevExpress grid container, and GridView1 is a view it can display. The
    ''' rows shown come from the control's data source, and the columns come from the view.
    ''' </summary>
    Friend WithEvents GridMovimientos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents TFechaCrea As TextBox
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents TUsuarioCrea As TextBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label57 As Label
    Friend WithEvents TCantidadDestino As TextBox

    ''' <summary>
    ''' Declared with no bounds, the array is Nothing until it is sized with ReDim or assigned, so
    ''' code reading it must allow for Nothing. Because DatoAsignado is a Structure, copying an
    ''' element into a local variable and changing the copy leaves the array element unchanged.
    ''' </summary>
    Private DatosAsignados() As DatoAsignado
    ''' <summary>A field of the element and the value assigned to it.</summary>
    Private Structure DatoAsignado
        ''' <summary>
        ''' Dim inside a Structure declares a Public field, so Campo and Valor can be read and
        ''' written wherever DatoAsignado is visible. Since the structure is Private, that is only
        ''' inside FElemento.
        ''' </summary>
        Dim Campo As String
        ''' <summary>
        ''' Typed Object, so it can hold a value of any type. A value type stored here is boxed, and
        ''' reading it back as a specific type needs a cast or conversion.
        ''' </summary>
        Dim Valor As Object
    End Structure
    ''' <summary>
    ''' Starts at 0 for each new form instance and is kept separately from DatosAsignados, so
    ''' nothing in these declarations ties it to that array's length.
    ''' </summary>
    Private NCampos As Integer
    ''' <summary>
    ''' Starts False for each new form instance until code sets it.
    ''' </summary>
    Private PaginaCargada As Boolean

    ''' <summary>
    ''' These are public fields rather than properties, so callers assign them directly and no code
    ''' runs on assignment. Id starts as Nothing.
    ''' </summary>
    Public Id As String
    ''' <summary>
    ''' Like Id, this is a plain public String field that starts as Nothing.
    ''' </summary>
    Public z_Tabla As String
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to events of the object it holds.
    ''' It stays Nothing until assigned.
    ''' </summary>
    Private _StrGrMov As XtraGridManager

End Class
End Namespace
