' Declares the controls and private state fields of a Windows Forms form as one part of a partial
' class, with no methods of its own. Every field here starts at its type's default (Nothing, False
' or 0) until other code in the class assigns it. Because the controls are declared WithEvents,
' handlers elsewhere in the class can bind to their events with Handles clauses. The Imports
' brings PrinterSettings into scope unqualified for the _PS field.
Imports System.Drawing.Printing

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMatanzaPorcino
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' MainMenu1 is a MenuStrip, the standard WinForms menu bar; as a WithEvents field it can have
    ''' its events handled through Handles clauses, and reassigning the field moves those handlers
    ''' to the new instance.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MeMantenimiento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeEvdebexCambioPeso As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeRangosEvdebex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeActual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeDatosTercero As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeSeleccion As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The numeric suffixes 0 to 4 on these five items, like those on OMaq_, OVer_, TPeso_ and
    ''' LFecha_ below, give each member of a set its own field rather than an array, so a handler
    ''' covering a set must list each field in its Handles clause or compare the sender.
    ''' </summary>
    Friend WithEvents MeSeleccionCambiar_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeSeleccionCambiar_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeSeleccionCambiar_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeSeleccionCambiar_3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeSeleccionCambiar_4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeMaquilaMarcar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeMaquilaDesmarcar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeBarraAct As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MeSeleccionaActArticulos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeSelBarra01 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MeSelTabla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeMoverTabla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeImprimirBarra1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MeConfiguracionImpresora As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeIncidencias As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeIncNueva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeIncMostrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MeIncBarra1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MeIncEvdebex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictTop As System.Windows.Forms.Panel
    Friend WithEvents BImprimirMenu As System.Windows.Forms.Button
    Friend WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents BEditar As System.Windows.Forms.Button
    Friend WithEvents BRellenar As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents BNuevo As System.Windows.Forms.Button
    Friend WithEvents BCopiar As System.Windows.Forms.Button
    Friend WithEvents BImprimir As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents FrExpe As System.Windows.Forms.GroupBox
    Friend WithEvents L_L_3 As System.Windows.Forms.Label
    Friend WithEvents FrMaquila As System.Windows.Forms.GroupBox
    Friend WithEvents OMaq_2 As System.Windows.Forms.RadioButton
    Friend WithEvents OMaq_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OMaq_0 As System.Windows.Forms.RadioButton
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents TPeso_1 As System.Windows.Forms.TextBox
    Friend WithEvents TPeso_0 As System.Windows.Forms.TextBox
    Friend WithEvents LFecha_1 As System.Windows.Forms.Label
    Friend WithEvents LFecha_0 As System.Windows.Forms.Label
    Friend WithEvents FrVer As System.Windows.Forms.GroupBox
    Friend WithEvents OVer_2 As System.Windows.Forms.RadioButton
    Friend WithEvents OVer_1 As System.Windows.Forms.RadioButton
    Friend WithEvents OVer_0 As System.Windows.Forms.RadioButton
    Friend WithEvents FrSeleccion As System.Windows.Forms.GroupBox
    Friend WithEvents BArticulo As System.Windows.Forms.Button
    Friend WithEvents BPartida As System.Windows.Forms.Button
    Friend WithEvents BTercero As System.Windows.Forms.Button
    Friend WithEvents L_L_1 As System.Windows.Forms.Label
    Friend WithEvents L_L_0 As System.Windows.Forms.Label
    Friend WithEvents L_L_2 As System.Windows.Forms.Label
    Friend WithEvents LTercero As System.Windows.Forms.Label
    Friend WithEvents FrFechas_0 As System.Windows.Forms.GroupBox
    Friend WithEvents BFecha_1 As System.Windows.Forms.Button
    Friend WithEvents BFecha_0 As System.Windows.Forms.Button
    Friend WithEvents LFecha_3 As System.Windows.Forms.Label
    Friend WithEvents LFecha_2 As System.Windows.Forms.Label
    Friend WithEvents FrPartida As System.Windows.Forms.GroupBox
    Friend WithEvents BComprar As System.Windows.Forms.Button
    Friend WithEvents BActArticulos As System.Windows.Forms.Button
    Friend WithEvents BIncidencias As System.Windows.Forms.Button
    Friend WithEvents BGenPartida As System.Windows.Forms.Button
    Friend WithEvents BPrecio As System.Windows.Forms.Button
    Friend WithEvents LGranja As System.Windows.Forms.Label
    Friend WithEvents LNSO2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BFechaTransfFin As System.Windows.Forms.Button
    Friend WithEvents BFechaTransfIni As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CoTransformacionTipo As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the fully qualified declarations above, these fields use short type names, so they
    ''' compile only where those names resolve to the System.Windows.Forms types.
    ''' </summary>
    Friend WithEvents StrInformesMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents RegistrarDecomisoMenuItem As ToolStripMenuItem
    Friend WithEvents BLiqMaquila As Button
    Friend WithEvents BTipoMat As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents PanelInfCab As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Label9 As Label
    Friend WithEvents CoLista As ComboBox
    Friend WithEvents LNRegistros As Label
    Friend WithEvents LListado As Label
    Friend WithEvents Label24 As Label
    ''' <summary>
    ''' GridControl1 is a DevExpress grid control and GridView1 a DevExpress grid view, the kind of
    ''' view through which a GridControl presents its rows; both are WithEvents so their events can
    ''' be handled by Handles clauses.
    ''' </summary>
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents CambiarIncidenciaMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Nine separate menu item fields, Check1 through Check9, each needing its own Handles entry or
    ''' sender test in any shared handler.
    ''' </summary>
    Friend WithEvents Check1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check8ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Check9ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents SeleccionBorrarMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents GenerarRegistrosAlmacenMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Private and not WithEvents, so no Handles clause can bind to its events; it stays Nothing
    ''' until code in the class creates or assigns one.
    ''' </summary>
    Private _StrGrid As DorraLor.XtraGridManager
    ''' <summary>
    ''' Integer field, 0 until assigned, so code reading it before assignment sees 0 rather than an
    ''' error.
    ''' </summary>
    Private _Agrupacion As Integer
    ''' <summary>
    ''' Boolean field, False until assigned.
    ''' </summary>
    Private _RegPartidaOblig As Boolean
    ''' <summary>
    ''' Both strings start as Nothing, not an empty string; VB's = operator treats Nothing as equal
    ''' to "", so a test such as _UltimaSql = "" is True before assignment, but calling a member
    ''' such as .Length on it then throws NullReferenceException.
    ''' </summary>
    Private _UltimaSql As String
    Private _UltimoFiltro As String
    ''' <summary>
    ''' Stays Nothing until assigned, so any printing code that reads its properties before an
    ''' instance is created or assigned would throw NullReferenceException.
    ''' </summary>
    Private _PS As PrinterSettings
    ''' <summary>
    ''' The only field declared Public, so any code holding a reference to the form can read or set
    ''' it, even from another assembly; like the other strings it is Nothing until assigned.
    ''' </summary>
    Public z_CodPedidoVenta As String
End Class
End Namespace
