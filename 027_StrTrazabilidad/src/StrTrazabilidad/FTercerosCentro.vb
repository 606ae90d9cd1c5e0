' Declares, as a designer-marked partial Windows Forms class, the controls of one large data-entry
' form for a third party and its centre, plus three public code strings and a private data holder.
' Because the class is Partial, these fields merge with any other Partial FTercerosCentro
' declaration in the namespace into one class, so a field name used here must not be declared
' again in another part. Standard WinForms controls (GroupBox, TabControl, TextBox, Button,
' ListView, ComboBox, StatusStrip) sit beside DevExpress editors (SearchLookUpEdit with GridView,
' MemoEdit, ButtonEdit, CheckEdit, GroupControl, XtraTabControl). Every control field is Friend
' WithEvents, so code elsewhere in the assembly can reach it and event handlers can bind to it
' through Handles clauses.
Imports CalriRia.Clases
Imports System.Windows.Forms

Imports DevExpress.XtraEditors

Imports DorraLor.__XtraForm
Imports DevExpress.XtraEditors.Controls

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class FTercerosCentro
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control field starts as Nothing, and using one before a control is assigned throws a
    ''' NullReferenceException. Because each field is WithEvents, assigning a different control to
    ''' it later moves any Handles-bound handlers from the old instance to the new one.
    ''' </summary>
    Friend WithEvents FrPrincipal As GroupBox
    ''' <summary>
    ''' The header pairs buttons with text boxes by name, such as BCodCentro beside TCodCentro and
    ''' BTipoTercero beside TTipoTercero. What each button does comes from its event handlers, not
    ''' from these declarations.
    ''' </summary>
    Friend WithEvents BCodCentro As Button
    Friend WithEvents TCodCanal As TextBox
    Friend WithEvents TCodCadena As TextBox
    Friend WithEvents TCodCentro As TextBox
    Friend WithEvents BTipoTercero As Button
    Friend WithEvents TTipoTercero As TextBox
    Friend WithEvents TNombre As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label3 As Label
    ''' <summary>
    ''' LCodTercero, and LTipoTercero further down, are Label fields named after the public code
    ''' strings at the end of the class, unlike the numbered LabelN fields around them.
    ''' </summary>
    Friend WithEvents LCodTercero As Label
    Friend WithEvents Label1 As Label
    ''' <summary>
    ''' SSTab1 is one of three plain TabControl fields, alongside TabControl1 and TabControl2. Each
    ''' TabPage is a separate field, and these declarations do not fix which control hosts which
    ''' page.
    ''' </summary>
    Friend WithEvents SSTab1 As TabControl
    Friend WithEvents TabDireccion As TabPage
    Friend WithEvents GrDireccion As GroupBox
    Friend WithEvents FrNuestroCodigo As GroupBox
    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so tdato_53 here and TDato_30 below share one
    ''' name space. A new field such as tdato_30 would clash with TDato_30, so keep each numeric
    ''' suffix unique across both spellings.
    ''' </summary>
    Friend WithEvents tdato_53 As TextBox
    Friend WithEvents tdato_52 As TextBox
    Friend WithEvents tdato_45 As TextBox
    Friend WithEvents Label55 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label47 As Label
    ''' <summary>
    ''' The numeric suffixes of the TDato_ and tdato_ fields are not contiguous (6, 8, 24, 25, 28 to
    ''' 30, and so on). Code that builds these names from a number cannot assume every number in a
    ''' range exists.
    ''' </summary>
    Friend WithEvents TDato_30 As TextBox
    Friend WithEvents TPais As TextBox
    Friend WithEvents TDato_29 As TextBox
    Friend WithEvents TProvincia As TextBox
    ''' <summary>
    ''' BZonaNielsen with TZonaNielsen and BZona with TZona follow the same button-plus-text-box
    ''' naming as the header.
    ''' </summary>
    Friend WithEvents BZonaNielsen As Button
    Friend WithEvents TDato_28 As TextBox
    Friend WithEvents TZonaNielsen As TextBox
    Friend WithEvents BZona As Button
    Friend WithEvents TSigla As TextBox
    Friend WithEvents TZona As TextBox
    Friend WithEvents TDato_25 As TextBox
    Friend WithEvents TDato_24 As TextBox
    Friend WithEvents TDato_6 As TextBox
    ''' <summary>
    ''' BEMail_25 carries the suffix of TDato_25, and BEMail_19 and BEMail_18 below match tdato_19
    ''' and tdato_18. The shared suffix is the only link between each button and its box here.
    ''' </summary>
    Friend WithEvents BEMail_25 As Button
    Friend WithEvents TDato_60 As TextBox
    Friend WithEvents BWWW As Button
    Friend WithEvents TPaisNombre As TextBox
    Friend WithEvents TDato_8 As TextBox
    Friend WithEvents TDato_93 As TextBox
    Friend WithEvents Label94 As Label
    Friend WithEvents TDato_61 As TextBox
    Friend WithEvents TDato_62 As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents TDato_63 As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents TCodPostal As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TProvinciaNombre As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    ''' <summary>
    ''' TabContactos is declared with two parallel groups, Frame2 and Frame1. Each group has one
    ''' e-mail button, six tdato_ text boxes and six labels.
    ''' </summary>
    Friend WithEvents TabContactos As TabPage
    Friend WithEvents GrContactosOtros As GroupBox
    Friend WithEvents Frame2 As GroupBox
    Friend WithEvents BEMail_19 As Button
    Friend WithEvents tdato_19 As TextBox
    Friend WithEvents tdato_20 As TextBox
    Friend WithEvents tdato_27 As TextBox
    Friend WithEvents tdato_21 As TextBox
    Friend WithEvents tdato_22 As TextBox
    Friend WithEvents tdato_23 As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents Frame1 As GroupBox
    Friend WithEvents BEMail_18 As Button
    Friend WithEvents tdato_18 As TextBox
    Friend WithEvents tdato_17 As TextBox
    Friend WithEvents tdato_26 As TextBox
    Friend WithEvents tdato_16 As TextBox
    Friend WithEvents tdato_15 As TextBox
    Friend WithEvents tdato_14 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    ''' <summary>
    ''' TabCliente is followed by TabControl1 and TabPrincipal, so pages here can be nested more
    ''' than one level deep. A page only shows once it is added to a TabControl's TabPages
    ''' collection.
    ''' </summary>
    Friend WithEvents TabCliente As TabPage
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPrincipal As TabPage
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents tdato_39 As TextBox
    Friend WithEvents Label41 As Label
    Friend WithEvents TTipoFacturacion As TextBox
    Friend WithEvents tdato_54 As TextBox
    ''' <summary>
    ''' ChDato_1 and ChDato_0 below extend the numbered naming to CheckBox fields. Their suffixes
    ''' are a separate sequence from the TextBox suffixes.
    ''' </summary>
    Friend WithEvents ChDato_1 As CheckBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Frame4 As GroupBox
    Friend WithEvents tdato_59 As TextBox
    Friend WithEvents tdato_58 As TextBox
    Friend WithEvents tdato_57 As TextBox
    Friend WithEvents Label61 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents GroupBox3 As GroupBox
    ''' <summary>
    ''' Three agent pairs (TAgente/BAgente, TAgente2/BAgente2, TAgente3/BAgente3) and
    ''' TComInterno/BComInterno are declared in interleaved order. Field declaration order sets
    ''' neither tab order nor layout; those come from TabIndex and the Location and Size properties.
    ''' </summary>
    Friend WithEvents TAgente As TextBox
    Friend WithEvents BAgente As Button
    Friend WithEvents Label33 As Label
    Friend WithEvents Label91 As Label
    Friend WithEvents BAgente2 As Button
    Friend WithEvents TAgente2 As TextBox
    Friend WithEvents Label92 As Label
    Friend WithEvents BAgente3 As Button
    Friend WithEvents Label90 As Label
    Friend WithEvents TComInterno As TextBox
    Friend WithEvents TAgente3 As TextBox
    Friend WithEvents BComInterno As Button
    Friend WithEvents BTarifa As Button
    Friend WithEvents tdato_40 As TextBox
    Friend WithEvents ChDato_0 As CheckBox
    Friend WithEvents TTarifa As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents BTipoFacturacion As Button
    Friend WithEvents TRuta As TextBox
    Friend WithEvents LLTarifa As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents BFormaPago As Button
    Friend WithEvents Label37 As Label
    Friend WithEvents TFormaPago As TextBox
    Friend WithEvents tdato_42 As TextBox
    Friend WithEvents Label42 As Label
    Friend WithEvents Frame3 As GroupBox
    ''' <summary>
    ''' Each of the four format text boxes has a matching button (BFmtTarifa, BFmtFraV, BFmtAlbVII,
    ''' BFmtAlbV), but those buttons are declared far below, after BPais.
    ''' </summary>
    Friend WithEvents TFmtTarifa As TextBox
    Friend WithEvents TFmtFraV As TextBox
    Friend WithEvents TFmtAlbVII As TextBox
    Friend WithEvents TFmtAlbV As TextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents BRuta As Button
    Friend WithEvents Label57 As Label
    Friend WithEvents Label34 As Label
    ''' <summary>
    ''' TabEdi groups tdato_ fields numbered 34, 64 to 68, 70 to 76, 94 and 95, with Frame6 and
    ''' Frame5 as GroupBoxes among them.
    ''' </summary>
    Friend WithEvents TabEdi As TabPage
    Friend WithEvents FrEdi As GroupBox
    Friend WithEvents tdato_95 As TextBox
    Friend WithEvents tdato_94 As TextBox
    Friend WithEvents Frame6 As GroupBox
    Friend WithEvents tdato_76 As TextBox
    Friend WithEvents tdato_64 As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Frame5 As GroupBox
    Friend WithEvents tdato_75 As TextBox
    Friend WithEvents tdato_74 As TextBox
    Friend WithEvents tdato_73 As TextBox
    Friend WithEvents tdato_72 As TextBox
    Friend WithEvents tdato_71 As TextBox
    Friend WithEvents tdato_70 As TextBox
    Friend WithEvents tdato_65 As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents Label76 As Label
    Friend WithEvents Label75 As Label
    Friend WithEvents Label74 As Label
    Friend WithEvents Label73 As Label
    Friend WithEvents Label72 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents tdato_68 As TextBox
    Friend WithEvents tdato_67 As TextBox
    Friend WithEvents tdato_66 As TextBox
    Friend WithEvents tdato_34 As TextBox
    Friend WithEvents Label96 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label36 As Label
    ''' <summary>
    ''' TabInfo, TabContabilidad and the generic TabPage1 and TabPage2 are separate pages. Renaming
    ''' a page field does not change the tab caption, which comes from its Text property.
    ''' </summary>
    Friend WithEvents TabInfo As TabPage
    Friend WithEvents TabContabilidad As TabPage
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents tdato_41 As TextBox
    Friend WithEvents Label43 As Label
    Friend WithEvents TabPage2 As TabPage
    ''' <summary>
    ''' StatusStrip1 has a single ToolStripStatusLabel field, LCampo. A status strip shows only
    ''' items in its Items collection, so the field alone does not put text on screen.
    ''' </summary>
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents LCampo As ToolStripStatusLabel
    Friend WithEvents TabProveedor As TabPage
    Friend WithEvents Label5 As Label
    ''' <summary>
    ''' LVContactos is the only ListView here. The five buttons after it, BCopiar and the four
    ''' BCentro buttons, are plain Button fields whose Click behaviour comes from handlers.
    ''' </summary>
    Friend WithEvents LVContactos As ListView
    Friend WithEvents BCopiar As Button
    Friend WithEvents BCentroBorrar As Button
    Friend WithEvents BCentroEditar As Button
    Friend WithEvents BCentroNuevo As Button
    Friend WithEvents BCentroLista As Button
    Friend WithEvents TabObservaciones As TabPage
    ''' <summary>
    ''' From TextBox7 onward many fields keep designer default names with no link to the tdato_
    ''' numbering. The number in TextBoxN or LabelN is only a default name and says nothing about
    ''' the data behind the control.
    ''' </summary>
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents Label98 As Label
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents Label99 As Label
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents Label100 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label101 As Label
    Friend WithEvents TextBox10 As TextBox
    Friend WithEvents Label103 As Label
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents Label102 As Label
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents FrInfAdicional As GroupBox
    Friend WithEvents tdato_37 As TextBox
    Friend WithEvents Label39 As Label
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents Label79 As Label
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents Label71 As Label
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents Label85 As Label
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents Label84 As Label
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents Label83 As Label
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents Label48 As Label
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents TextBox23 As TextBox
    ''' <summary>
    ''' BCancelar and BAceptar are ordinary Button fields. Whether Enter or Esc triggers them
    ''' depends on the form's AcceptButton and CancelButton properties, and these declarations do
    ''' not set them.
    ''' </summary>
    Friend WithEvents BCancelar As Button
    Friend WithEvents BAceptar As Button
    Friend WithEvents TabCondiciones As TabPage
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents BProvincia As Button
    Friend WithEvents BPais As Button
    Friend WithEvents LTarifa As Label
    Friend WithEvents BFmtTarifa As Button
    Friend WithEvents BFmtFraV As Button
    Friend WithEvents BFmtAlbVII As Button
    Friend WithEvents BFmtAlbV As Button
    Friend WithEvents TTarifaLista As TextBox
    Friend WithEvents Label166 As Label
    Friend WithEvents BTarifaLista As Button
    Friend WithEvents BCentroCoste As Button
    Friend WithEvents TCentroCoste As TextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents TextBox45 As TextBox
    Friend WithEvents Label173 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents TextBox47 As TextBox
    Friend WithEvents Label175 As Label
    Friend WithEvents TextBox46 As TextBox
    Friend WithEvents Label174 As Label
    ''' <summary>
    ''' LTipoTercero sits apart from TTipoTercero and BTipoTercero in the header block. Only the
    ''' name ties them together.
    ''' </summary>
    Friend WithEvents LTipoTercero As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents TextBox24 As TextBox
    Friend WithEvents Label89 As Label
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents Label88 As Label
    ''' <summary>
    ''' CoTipoOperacionVenta and CoTipoOperacionCompra are plain ComboBox fields. Until items are
    ''' added and one is chosen, SelectedIndex is -1 and SelectedItem is Nothing, so readers must
    ''' handle that case.
    ''' </summary>
    Friend WithEvents CoTipoOperacionVenta As ComboBox
    Friend WithEvents CoTipoOperacionCompra As ComboBox
    ''' <summary>
    ''' TabLog is declared with GroupBox12 and FrAlta. TDato_3 and TDato_2 inside FrAlta reuse the
    ''' uppercase TDato_ prefix, so the case-insensitive clash rule above applies to them too.
    ''' </summary>
    Friend WithEvents TabLog As TabPage
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents TextBox60 As TextBox
    Friend WithEvents TextBox61 As TextBox
    Friend WithEvents Label201 As Label
    Friend WithEvents Label202 As Label
    Friend WithEvents FrAlta As GroupBox
    Friend WithEvents TDato_3 As TextBox
    Friend WithEvents TDato_2 As TextBox
    Friend WithEvents Label97 As Label
    Friend WithEvents Label104 As Label
    Friend WithEvents TextBox65 As TextBox
    Friend WithEvents Label206 As Label
    Friend WithEvents TextBox25 As TextBox
    Friend WithEvents Label105 As Label
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents TCentroCostePro As TextBox
    Friend WithEvents BCentroCostePro3 As Button
    Friend WithEvents Label212 As Label
    Friend WithEvents TCentroCostePro3 As TextBox
    Friend WithEvents TCentroCostePro2 As TextBox
    Friend WithEvents BCentroCostePro As Button
    Friend WithEvents BCentroCostePro2 As Button
    Friend WithEvents Label213 As Label
    Friend WithEvents Label214 As Label
    Friend WithEvents GrAnaliticaCli As GroupBox
    Friend WithEvents BCentroCoste3 As Button
    Friend WithEvents Label210 As Label
    Friend WithEvents TCentroCoste3 As TextBox
    Friend WithEvents TCentroCoste2 As TextBox
    Friend WithEvents BCentroCoste2 As Button
    Friend WithEvents Label211 As Label
    Friend WithEvents Label106 As Label
    Friend WithEvents TextBox26 As TextBox
    Friend WithEvents Label107 As Label
    Friend WithEvents TextBox27 As TextBox
    Friend WithEvents GrArtMaquila As GroupBox
    Friend WithEvents TMaqArtEl As TextBox
    Friend WithEvents TMaqArtUd As TextBox
    Friend WithEvents TMaqArtKg As TextBox
    Friend WithEvents Label108 As Label
    Friend WithEvents Label109 As Label
    Friend WithEvents Label110 As Label
    Friend WithEvents ChFraSimplificada As CheckBox
    Friend WithEvents ChPedidoTipoDeposito As CheckBox
    ''' <summary>
    ''' Each SearchLookUpEdit (SL_Moneda, SL_Idioma, SL_LineasCalculadas, SL_TipoFamilia) is
    ''' declared directly before a GridView field. A SearchLookUpEdit shows its dropdown rows
    ''' through the GridView set as its Properties.View, and its EditValue is Nothing until a row is
    ''' chosen or a value is assigned.
    ''' </summary>
    Friend WithEvents SL_Moneda As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label111 As Label
    Friend WithEvents TLocalidad As TextBox
    Friend WithEvents BLocalidad As Button
    ''' <summary>
    ''' LIdioma, LCentroLogistico, LHoraCarga and LTarifaPVP break the LabelN pattern, and each sits
    ''' next to the control its name matches (SL_Idioma, TCentroLogistico, THoraCarga, TTarifaPVP).
    ''' </summary>
    Friend WithEvents LIdioma As Label
    Friend WithEvents SL_Idioma As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TCentroLogistico As TextBox
    Friend WithEvents LCentroLogistico As Label
    Friend WithEvents SL_LineasCalculadas As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label112 As Label
    Friend WithEvents THoraCarga As TextBox
    Friend WithEvents LHoraCarga As Label
    Friend WithEvents TAlias As TextBox
    Friend WithEvents Label113 As Label
    Friend WithEvents TTarifaPVP As TextBox
    Friend WithEvents LTarifaPVP As Label
    Friend WithEvents BTarifaPVP As Button
    Friend WithEvents SL_TipoFamilia As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView9 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label220 As Label
    ''' <summary>
    ''' GrHomologacion is a DevExpress GroupControl declared with a TextEdit, two ButtonEdit date
    ''' fields, three CheckEdit fields and LabelControl captions. A ButtonEdit raises ButtonClick
    ''' when one of its embedded buttons is pressed, so any picker behaviour for these dates lives
    ''' in handlers.
    ''' </summary>
    Friend WithEvents GrHomologacion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TTecnicoHomologacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFechaHomologacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' VhHomologacionEnProceso is a CheckEdit despite its Vh prefix, like the Ch-prefixed fields
    ''' below it. With grayed states off, Checked reads only True or False.
    ''' </summary>
    Friend WithEvents VhHomologacionEnProceso As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TFechaCadHomologacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChHmologacionArtFecha As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChHomologacionArtCentro As DevExpress.XtraEditors.CheckEdit
    ''' <summary>
    ''' XtraTabC_Observaciones is declared with six XtraTabPage fields, each followed by one
    ''' MemoEdit. The last four pages also get a PanelControl, and the last three also get a Button
    ''' (BObsAlbV, BObsFraV1, BObsFraV2).
    ''' </summary>
    Friend WithEvents XtraTabC_Observaciones As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageObsPedido As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsPedV As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraTabPageObservaciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraTabPageObsPreparacion As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsPrepPedV As DevExpress.XtraEditors.MemoEdit
    ''' <summary>
    ''' PanelObsPreparacion has no button after it, unlike the three panels that follow. Code that
    ''' loops over these panels expecting a button in each would meet this exception.
    ''' </summary>
    Friend WithEvents PanelObsPreparacion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageObsAlbV As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsAlbV As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelObsAlbV As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BObsAlbV As Button
    Friend WithEvents XtraTabPageObsFra1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsFraV1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelObsFra1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BObsFraV1 As Button
    Friend WithEvents XtraTabPageObsFra2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsFraV2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelObsFra2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BObsFraV2 As Button

    ''' <summary>
    ''' _CodTercero, _TipoTercero and _CodCentro are public String fields with no validation or
    ''' change notification. Any holder of a form reference can overwrite them at any time, and they
    ''' stay Nothing until assigned, so readers should test with String.IsNullOrEmpty rather than
    ''' comparing to an empty string.
    ''' </summary>
    Public _CodTercero As String
    ''' <summary>
    ''' _TipoTercero matches TTipoTercero by name only. Nothing here copies values between these
    ''' fields and the text boxes, so keeping them in step is the job of code that sets either one.
    ''' </summary>
    Public _TipoTercero As String
    Public _CodCentro As String

    ''' <summary>
    ''' _FormDatos is private, so only members of this class, in any of its Partial parts, can reach
    ''' it. It holds a __Datos reference and is Nothing until assigned, so members that use it
    ''' depend on that assignment happening first.
    ''' </summary>
    Private _FormDatos As __Datos

End Class
End Namespace
