' A Windows Forms window, built from the form base class, made of many text boxes, buttons,
' labels, combo boxes, list views and check boxes laid out in group boxes and tab pages, alongside
' DevExpress search lookups, memo editors, panels and tab controls. Every control field is Friend
' WithEvents, so other code in the assembly can read and set it, and methods with a Handles clause
' attach to it. The class ends with two public fields that outside code can set on an instance and
' three private fields that hold state.
Imports System.ComponentModel
Imports A3ERPActiveX
Imports DevExpress.Utils.Extensions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports StrAuth.DTO
Imports DorraLor
Imports DorraLor.__Auxiliares
Imports StrTrazabilidad.FBuscaTercero
Imports StrTrazabilidad.JsonDataReaderUtil
Imports StrTrazabilidad.modUsuarios

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class FTercero
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field here is Friend WithEvents, so assigning a new control to one moves every
    ''' Handles-bound handler from the old instance to the new one, and assigning Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents FrPrincipal As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TDato_ and tdato_ fields share one numbering. Visual Basic ignores case in identifiers, so
    ''' tdato_19 and TDato_19 name the same member and no suffix can be used twice across both
    ''' spellings. The suffixes are not contiguous (0 to 3, then 6, 7, 8 and so on), so a loop that
    ''' builds these names from numbers must skip the missing ones.
    ''' </summary>
    Friend WithEvents TDato_30 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_29 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_28 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_25 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_24 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TPaisNombre and TProvinciaNombre are separate from the TPais and TProvincia boxes declared
    ''' further down, so setting one of them does not change the other.
    ''' </summary>
    Friend WithEvents TPaisNombre As System.Windows.Forms.TextBox
    Friend WithEvents TDato_8 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_93 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' From here on many controls come as a Button and a TextBox sharing one suffix (Sector,
    ''' Mercado, Zona, TipoCliente, Agente and others). The pairing exists only in the names;
    ''' nothing in a declaration ties the two together.
    ''' </summary>
    Friend WithEvents BSector As System.Windows.Forms.Button
    Friend WithEvents TSector As System.Windows.Forms.TextBox
    Friend WithEvents BMercado As System.Windows.Forms.Button
    Friend WithEvents TMercado As System.Windows.Forms.TextBox
    Friend WithEvents BZonaNielsen As System.Windows.Forms.Button
    Friend WithEvents TZonaNielsen As System.Windows.Forms.TextBox
    Friend WithEvents BZona As System.Windows.Forms.Button
    Friend WithEvents TZona As System.Windows.Forms.TextBox
    Friend WithEvents TDato_92 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_91 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing while no entry is chosen,
    ''' so readers must handle that case before using the selection.
    ''' </summary>
    Friend WithEvents CoTipoNif As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' BEMail_25 shares its suffix with TDato_25, just as BEMail_19 and BEMail_18 match tdato_19
    ''' and tdato_18 further down. That link exists only in the names.
    ''' </summary>
    Friend WithEvents BEMail_25 As System.Windows.Forms.Button
    Friend WithEvents BWWW As System.Windows.Forms.Button
    Friend WithEvents TProvinciaNombre As System.Windows.Forms.TextBox
    Friend WithEvents TDato_7 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_63 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_62 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_61 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_60 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_6 As System.Windows.Forms.TextBox
    Friend WithEvents TSigla As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TextBox's Text property returns an empty string, never Nothing, when the box is blank, so
    ''' a blank box is detected by comparing with "" or checking the length.
    ''' </summary>
    Friend WithEvents TNif As System.Windows.Forms.TextBox
    Friend WithEvents TDato_1 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_35 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_56 As System.Windows.Forms.TextBox
    Friend WithEvents BTipoCliente As System.Windows.Forms.Button
    Friend WithEvents TTipoCliente As System.Windows.Forms.TextBox
    ''' <summary>
    ''' FrAlta is a separate GroupBox from FrPrincipal. Enabling or disabling a GroupBox cascades to
    ''' every control it contains, so controls placed in one frame can be switched on and off
    ''' together.
    ''' </summary>
    Friend WithEvents FrAlta As System.Windows.Forms.GroupBox
    Friend WithEvents TDato_3 As System.Windows.Forms.TextBox
    Friend WithEvents TDato_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These labels are numbered like the text boxes, but the numbers do not match, so Label5 is
    ''' not tied to TDato_5 or any other field by its number.
    ''' </summary>
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TDato_0 As System.Windows.Forms.TextBox
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' LCodTercero is a Label, so it displays text but takes no input. Values shown in it must be
    ''' set from code.
    ''' </summary>
    Friend WithEvents LCodTercero As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' SSTab1 is a standard Windows Forms TabControl. A TabPage's Visible property does not hide
    ''' its tab header, so hiding a page means removing it from TabPages and inserting it again at
    ''' the wanted index to show it.
    ''' </summary>
    Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabContactos As System.Windows.Forms.TabPage
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' Frame2 and FrameContactoPrincipal hold parallel sets of six lowercase tdato_ boxes, each
    ''' with an email button (BEMail_19 and BEMail_18), so a change to one set usually has a
    ''' counterpart in the other.
    ''' </summary>
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents BEMail_19 As System.Windows.Forms.Button
    ''' <summary>
    ''' Lowercase tdato_ fields are ordinary TextBoxes like the TDato_ ones above. The case
    ''' difference has no effect in Visual Basic.
    ''' </summary>
    Friend WithEvents tdato_19 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_20 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_27 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_21 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_22 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_23 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' The suffixes 14 to 18 and 26 here, against 19 to 23 and 27 in Frame2, show that the two
    ''' contact frames are numbered in separate blocks and not in order of their position on screen.
    ''' </summary>
    Friend WithEvents FrameContactoPrincipal As System.Windows.Forms.GroupBox
    Friend WithEvents BEMail_18 As System.Windows.Forms.Button
    Friend WithEvents tdato_18 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_17 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_26 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_16 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_15 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_14 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tdato_41 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ChDato_0 and ChDato_1 follow the same suffix scheme as the text boxes, but for check boxes.
    ''' Checked is a Boolean, and CheckState has a third, indeterminate value only when ThreeState
    ''' is on.
    ''' </summary>
    Friend WithEvents ChDato_1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TAgente, TAgente2 and TAgente3 each come with their own button (BAgente, BAgente2,
    ''' BAgente3). TAgente itself is declared further down, because field order in a class has no
    ''' effect.
    ''' </summary>
    Friend WithEvents TAgente3 As System.Windows.Forms.TextBox
    Friend WithEvents BAgente3 As System.Windows.Forms.Button
    Friend WithEvents TAgente2 As System.Windows.Forms.TextBox
    Friend WithEvents BAgente2 As System.Windows.Forms.Button
    Friend WithEvents BTarifa As System.Windows.Forms.Button
    Friend WithEvents TTarifa As System.Windows.Forms.TextBox
    Friend WithEvents BTipoFacturacion As System.Windows.Forms.Button
    Friend WithEvents TTipoFacturacion As System.Windows.Forms.TextBox
    Friend WithEvents BFormaPago As System.Windows.Forms.Button
    Friend WithEvents TFormaPago As System.Windows.Forms.TextBox
    Friend WithEvents BRuta As System.Windows.Forms.Button
    Friend WithEvents TRuta As System.Windows.Forms.TextBox
    Friend WithEvents TComInterno As System.Windows.Forms.TextBox
    Friend WithEvents BComInterno As System.Windows.Forms.Button
    Friend WithEvents tdato_39 As System.Windows.Forms.TextBox
    Friend WithEvents BAgente As System.Windows.Forms.Button
    ''' <summary>
    ''' FrNuestroCodigo and Frame4 each hold three lowercase tdato_ boxes (45, 52, 53 and 57 to 59),
    ''' each with its own labels.
    ''' </summary>
    Friend WithEvents FrNuestroCodigo As System.Windows.Forms.GroupBox
    Friend WithEvents tdato_53 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_52 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_45 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Frame4 As System.Windows.Forms.GroupBox
    Friend WithEvents tdato_59 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_58 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_57 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents tdato_54 As System.Windows.Forms.TextBox
    Friend WithEvents ChDato_0 As System.Windows.Forms.CheckBox
    Friend WithEvents Frame3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The four TFmt text boxes are matched by name to BFmtTarifa, BFmtFraV, BFmtAlbVII and
    ''' BFmtAlbV, which are declared further down.
    ''' </summary>
    Friend WithEvents TFmtTarifa As System.Windows.Forms.TextBox
    Friend WithEvents TFmtFraV As System.Windows.Forms.TextBox
    Friend WithEvents TFmtAlbVII As System.Windows.Forms.TextBox
    Friend WithEvents TFmtAlbV As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents tdato_42 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_40 As System.Windows.Forms.TextBox
    Friend WithEvents TAgente As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    ''' <summary>
    ''' LLTarifa is a Label, distinct from the LTarifa label declared further down. The two names
    ''' differ only in the doubled L, so check which one is meant before editing.
    ''' </summary>
    Friend WithEvents LLTarifa As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' FrEdi, Frame5 and Frame6 group the tdato_ boxes numbered 64 to 76 together with 94 and 95.
    ''' The numbers here jump between frames, so the suffix says nothing about the frame.
    ''' </summary>
    Friend WithEvents FrEdi As System.Windows.Forms.GroupBox
    Friend WithEvents tdato_95 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_94 As System.Windows.Forms.TextBox
    Friend WithEvents Frame6 As System.Windows.Forms.GroupBox
    Friend WithEvents tdato_76 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_64 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Frame5 As System.Windows.Forms.GroupBox
    Friend WithEvents tdato_75 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_74 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_73 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_72 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_71 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_70 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_65 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents tdato_68 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_67 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_66 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_34 As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabCentros holds FrCentros, whose buttons (list, new, edit, delete, copy) sit beside the LVC
    ''' list view and the CoCamposCentros combo box.
    ''' </summary>
    Friend WithEvents TabCentros As System.Windows.Forms.TabPage
    Friend WithEvents FrCentros As System.Windows.Forms.GroupBox
    Friend WithEvents BCopiar As System.Windows.Forms.Button
    ''' <summary>
    ''' CoCamposCentros shares its name stem with the private _CamposCentros string declared at the
    ''' end of the class. The two are separate members, and changing one does not update the other.
    ''' </summary>
    Friend WithEvents CoCamposCentros As System.Windows.Forms.ComboBox
    Friend WithEvents BCentroBorrar As System.Windows.Forms.Button
    Friend WithEvents BCentroEditar As System.Windows.Forms.Button
    Friend WithEvents BCentroNuevo As System.Windows.Forms.Button
    Friend WithEvents BCentroLista As System.Windows.Forms.Button
    ''' <summary>
    ''' In a ListView, SelectedItems can be empty even after an item was clicked earlier, so buttons
    ''' that act on the current item must check SelectedItems.Count before indexing it.
    ''' </summary>
    Friend WithEvents LVC As System.Windows.Forms.ListView
    Friend WithEvents TabInfo As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The lowercase tdato_ boxes 69, 77 to 87 and 37 sit together in FrInfAdicional on TabInfo.
    ''' </summary>
    Friend WithEvents FrInfAdicional As System.Windows.Forms.GroupBox
    Friend WithEvents tdato_87 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_86 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_85 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_84 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_83 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_82 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_81 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_80 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_79 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_78 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_77 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_69 As System.Windows.Forms.TextBox
    Friend WithEvents tdato_37 As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    ''' <summary>
    ''' LCampo is a ToolStripStatusLabel, which is an item in StatusStrip1.Items and not a Control.
    ''' It does not appear when searching a Controls collection and has no events such as Enter or
    ''' Validating.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LCampo As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' BCancelar and BAceptar are plain Buttons. Whether they close the form or set DialogResult
    ''' depends on their properties or handlers, not on their names.
    ''' </summary>
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents TabDireccion As System.Windows.Forms.TabPage
    Friend WithEvents GrDireccion As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' TPais and TProvincia sit on TabDireccion with BPais and BProvincia. TPaisNombre and
    ''' TProvinciaNombre are separate text boxes, so a value in one box is not copied to another
    ''' unless some handler copies it.
    ''' </summary>
    Friend WithEvents TPais As System.Windows.Forms.TextBox
    Friend WithEvents TProvincia As System.Windows.Forms.TextBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents TabCliente As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TabCCliente is a second Windows Forms TabControl nested in the TabCliente page of SSTab1.
    ''' SelectedIndex on each control counts only its own pages.
    ''' </summary>
    Friend WithEvents TabCCliente As System.Windows.Forms.TabControl
    Friend WithEvents TabPrincipal As System.Windows.Forms.TabPage
    Friend WithEvents TabEdi As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrContactosOtros As System.Windows.Forms.GroupBox
    Friend WithEvents TabContabilidad As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' From here on many fields keep generic designer names (TextBox3, Label98 and so on). Their
    ''' numbers come from the order of creation and do not match their layout, so each one is
    ''' identified only through its position and its neighbouring label.
    ''' </summary>
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BInfoC As System.Windows.Forms.Button
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LCuentaCompras and LCuentaVentas are Labels beside TextBox12 and TextBox13. They display
    ''' text only and take no input.
    ''' </summary>
    Friend WithEvents LCuentaCompras As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents LCuentaVentas As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BInfoP As System.Windows.Forms.Button
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents TabArticulos As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' ChSoloSusArticulos sits in GroupBox5 with the list, new, edit, delete and copy buttons for
    ''' LVArticulos, the same set of buttons used for LVC on TabCentros.
    ''' </summary>
    Friend WithEvents ChSoloSusArticulos As System.Windows.Forms.CheckBox
    Friend WithEvents BArticulosCopiar As System.Windows.Forms.Button
    Friend WithEvents BArticulosBorrar As System.Windows.Forms.Button
    Friend WithEvents BArticulosEditar As System.Windows.Forms.Button
    Friend WithEvents BArticulosNuevo As System.Windows.Forms.Button
    Friend WithEvents BArticulosLista As System.Windows.Forms.Button
    Friend WithEvents LVArticulos As System.Windows.Forms.ListView
    Friend WithEvents TabCondiciones As System.Windows.Forms.TabPage
    Friend WithEvents TabIntrastat As System.Windows.Forms.TabPage
    Friend WithEvents Label132 As System.Windows.Forms.Label
    ''' <summary>
    ''' Button1 to Button7 and TextBox19 and TextBox22 to TextBox27 are declared as button and text
    ''' box pairs, one pair per label Label131 to Label137. Their pairing shows only in declaration
    ''' order.
    ''' </summary>
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TabDomBanc, TabObservacion and TabAlarmas are declared together, but declaration order sets
    ''' neither the tab order nor which TabControl holds them.
    ''' </summary>
    Friend WithEvents TabDomBanc As System.Windows.Forms.TabPage
    Friend WithEvents TabObservacion As System.Windows.Forms.TabPage
    Friend WithEvents TabAlarmas As System.Windows.Forms.TabPage
    Friend WithEvents BDomPago As System.Windows.Forms.Button
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents BTipoP As System.Windows.Forms.Button
    Friend WithEvents TTipoP As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents BFmtTarifa As System.Windows.Forms.Button
    Friend WithEvents BFmtFraV As System.Windows.Forms.Button
    Friend WithEvents BFmtAlbVII As System.Windows.Forms.Button
    Friend WithEvents BFmtAlbV As System.Windows.Forms.Button
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LComprobacionOk is a Label, so any check result shown in it comes from code writing its Text
    ''' or colour.
    ''' </summary>
    Friend WithEvents LComprobacionOk As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents TabCredito As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The TCC fields are plain TextBoxes even where they hold amounts or dates, so their Text is a
    ''' string. Converting it needs care: CDbl("") throws, CDbl follows the current culture, and
    ''' Val("12,5") returns 12 because Val accepts only a period as the decimal point.
    ''' </summary>
    Friend WithEvents TCCCobertura As System.Windows.Forms.TextBox
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents TCCFechaBaja As System.Windows.Forms.TextBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents TCCFechaAlta As System.Windows.Forms.TextBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents TCCFechaSolicitud As System.Windows.Forms.TextBox
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents TCCSeguro As System.Windows.Forms.TextBox
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    ''' <summary>
    ''' LCCImpAsegurado is a Label, not an input box like TCCImpSolicitado and TCCImpConcedido, so
    ''' it can only show a value set from code.
    ''' </summary>
    Friend WithEvents LCCImpAsegurado As System.Windows.Forms.Label
    Friend WithEvents TCCImpConcedido As System.Windows.Forms.TextBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents TCCImpSolicitado As System.Windows.Forms.TextBox
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    ''' <summary>
    ''' CoSituacion is a ComboBox. If its DropDownStyle allows typing, Text can hold a value that
    ''' matches no entry while SelectedIndex stays -1.
    ''' </summary>
    Friend WithEvents CoSituacion As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    ''' <summary>
    ''' TObservaciones is a standard TextBox. The DevExpress MemoEdit observation editors are
    ''' declared further down, and the two kinds are set through different properties.
    ''' </summary>
    Friend WithEvents TObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents BLiqMatanza As System.Windows.Forms.Button
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    ''' <summary>
    ''' LTarifa is a Label distinct from LLTarifa, LLTarifaPro and LTarifaPVP.
    ''' </summary>
    Friend WithEvents LTarifa As System.Windows.Forms.Label
    Friend WithEvents BPais As System.Windows.Forms.Button
    Friend WithEvents BProvincia As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents TTarifaLista As System.Windows.Forms.TextBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents BTarifaLista As System.Windows.Forms.Button
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents TAlbCFichaCalidad As System.Windows.Forms.TextBox
    Friend WithEvents BAlbCFichaCalidad As System.Windows.Forms.Button
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label168 As System.Windows.Forms.Label
    ''' <summary>
    ''' TIban is a plain TextBox, so no format is enforced on what is typed into it.
    ''' </summary>
    Friend WithEvents TIban As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents BObsFraV2 As System.Windows.Forms.Button
    Friend WithEvents BObsFraV1 As System.Windows.Forms.Button
    Friend WithEvents BObsAlbV As System.Windows.Forms.Button
    Friend WithEvents TabObservaciones As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TabControl1 is a third Windows Forms TabControl, holding TabDireccionPrincipal and
    ''' TabDireccion2. It is separate from SSTab1 and TabCCliente.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabDireccionPrincipal As System.Windows.Forms.TabPage
    Friend WithEvents TabDireccion2 As System.Windows.Forms.TabPage
    Friend WithEvents TAgencia As System.Windows.Forms.TextBox
    Friend WithEvents BAgencia As System.Windows.Forms.Button
    Friend WithEvents Label138 As System.Windows.Forms.Label
    ''' <summary>
    ''' The TDir2 fields in GroupBox6 repeat the address fields of the main address tab (name, two
    ''' lines, postal code, locality, province and country, with BDir2CodProvincia and BDir2CodPais
    ''' as buttons), so a change to one address layout usually needs a matching change here.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents BDir2CodProvincia As System.Windows.Forms.Button
    Friend WithEvents BDir2CodPais As System.Windows.Forms.Button
    Friend WithEvents TDir2CodPais As System.Windows.Forms.TextBox
    Friend WithEvents TDir2CodProvincia As System.Windows.Forms.TextBox
    Friend WithEvents TDir2L1 As System.Windows.Forms.TextBox
    Friend WithEvents TDir2Pais As System.Windows.Forms.TextBox
    Friend WithEvents TDir2Localidad As System.Windows.Forms.TextBox
    Friend WithEvents TDir2L2 As System.Windows.Forms.TextBox
    Friend WithEvents TDir2CdPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label178 As System.Windows.Forms.Label
    Friend WithEvents Label179 As System.Windows.Forms.Label
    Friend WithEvents TDir2Provincia As System.Windows.Forms.TextBox
    Friend WithEvents Label180 As System.Windows.Forms.Label
    Friend WithEvents Label182 As System.Windows.Forms.Label
    Friend WithEvents Label188 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents TDir2Nombre As System.Windows.Forms.TextBox
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label170 As System.Windows.Forms.Label
    Friend WithEvents Label171 As System.Windows.Forms.Label
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label172 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label173 As System.Windows.Forms.Label
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox
    Friend WithEvents Label191 As System.Windows.Forms.Label
    ''' <summary>
    ''' BCea is a Button declared next to TextBox56. Its action depends on its handler.
    ''' </summary>
    Friend WithEvents BCea As System.Windows.Forms.Button
    Friend WithEvents TextBox56 As System.Windows.Forms.TextBox
    Friend WithEvents Label193 As System.Windows.Forms.Label
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Label194 As System.Windows.Forms.Label
    ''' <summary>
    ''' TTarifaPro, TFormaPagoPro and their buttons mirror TTarifa and TFormaPago declared above.
    ''' LLTarifaPro likewise mirrors LLTarifa.
    ''' </summary>
    Friend WithEvents TTarifaPro As System.Windows.Forms.TextBox
    Friend WithEvents BTarifaPro As System.Windows.Forms.Button
    Friend WithEvents Label195 As System.Windows.Forms.Label
    Friend WithEvents LLTarifaPro As System.Windows.Forms.Label
    Friend WithEvents TFormaPagoPro As System.Windows.Forms.TextBox
    Friend WithEvents Label196 As System.Windows.Forms.Label
    Friend WithEvents BFormaPagoPro As System.Windows.Forms.Button
    Friend WithEvents TextBox59 As System.Windows.Forms.TextBox
    Friend WithEvents Label197 As System.Windows.Forms.Label
    ''' <summary>
    ''' BComprobarCif, TNifPais and LComprobarNif are declared together. TNifPais is a text box
    ''' separate from TNif declared above.
    ''' </summary>
    Friend WithEvents BComprobarCif As System.Windows.Forms.Button
    Friend WithEvents TNifPais As System.Windows.Forms.TextBox
    Friend WithEvents LComprobarNif As System.Windows.Forms.Label
    ''' <summary>
    ''' CoTipoOperacionCompra and CoTipoOperacionVenta are two independent ComboBoxes, each with its
    ''' own SelectedIndex and items.
    ''' </summary>
    Friend WithEvents CoTipoOperacionCompra As System.Windows.Forms.ComboBox
    Friend WithEvents CoTipoOperacionVenta As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox58 As System.Windows.Forms.TextBox
    Friend WithEvents Label199 As System.Windows.Forms.Label
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents ChMostrarSoloArtTarifa As System.Windows.Forms.CheckBox
    Friend WithEvents Label200 As System.Windows.Forms.Label
    ''' <summary>
    ''' TabLog holds GroupBox12 with TextBox60 and TextBox61. GroupBox13 and the following TextBox62
    ''' to TextBox65 have their own labels.
    ''' </summary>
    Friend WithEvents TabLog As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox60 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox61 As System.Windows.Forms.TextBox
    Friend WithEvents Label201 As System.Windows.Forms.Label
    Friend WithEvents Label202 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox62 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox63 As System.Windows.Forms.TextBox
    Friend WithEvents Label204 As System.Windows.Forms.Label
    Friend WithEvents TextBox64 As System.Windows.Forms.TextBox
    Friend WithEvents Label205 As System.Windows.Forms.Label
    Friend WithEvents TextBox65 As System.Windows.Forms.TextBox
    Friend WithEvents Label206 As System.Windows.Forms.Label
    ''' <summary>
    ''' ChAplicarTasasInterporc, like the other Ch fields, is a two-state CheckBox unless ThreeState
    ''' is set.
    ''' </summary>
    Friend WithEvents ChAplicarTasasInterporc As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox66 As System.Windows.Forms.TextBox
    Friend WithEvents Label208 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The three Irpf text boxes come with TIdClaveIrpf and TIdSubclaveIrpf, so each of the clave
    ''' and subclave fields has two boxes with different prefixes.
    ''' </summary>
    Friend WithEvents TSubclaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents TClaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents TTipoIrpf As System.Windows.Forms.TextBox
    Friend WithEvents Label209 As System.Windows.Forms.Label
    Friend WithEvents TIdSubclaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents TIdClaveIrpf As System.Windows.Forms.TextBox
    Friend WithEvents GrAnaliticaCli As System.Windows.Forms.GroupBox
    Friend WithEvents Label210 As System.Windows.Forms.Label
    Friend WithEvents Label211 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label212 As System.Windows.Forms.Label
    Friend WithEvents Label213 As System.Windows.Forms.Label
    Friend WithEvents Label214 As System.Windows.Forms.Label
    Friend WithEvents Label216 As System.Windows.Forms.Label
    Friend WithEvents TextBox68 As System.Windows.Forms.TextBox
    Friend WithEvents Label215 As System.Windows.Forms.Label
    Friend WithEvents TextBox67 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The SL_ fields are DevExpress SearchLookUpEdit controls, each declared next to a GridView.
    ''' The selection is read through EditValue, which has no value until a row is picked or a value
    ''' is set, so code reading it must allow for Nothing.
    ''' </summary>
    Friend WithEvents SL_CentroCoste As DevExpress.XtraEditors.SearchLookUpEdit
    ''' <summary>
    ''' SearchLookUpEdit1View keeps a different name from the later GridView1 to GridView9, though
    ''' it is declared beside SL_CentroCoste in the same way.
    ''' </summary>
    Friend WithEvents SearchLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SL_CentroCoste3 As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SL_CentroCoste2 As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' SL_CentroCostePro, SL_CentroCostePro2 and SL_CentroCostePro3 mirror SL_CentroCoste,
    ''' SL_CentroCoste2 and SL_CentroCoste3, each with its own GridView, so a change to one lookup's
    ''' setup usually has a counterpart in the other.
    ''' </summary>
    Friend WithEvents SL_CentroCostePro3 As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SL_CentroCostePro2 As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SL_CentroCostePro As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' SL_Moneda, SL_Idioma, SL_LineasCalculadas and SL_TipoFamilia are further SearchLookUpEdits,
    ''' each with its own GridView, and they work like the centro de coste lookups.
    ''' </summary>
    Friend WithEvents SL_Moneda As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView6 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChFraSimplificada As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' TImporteAlarma is a plain TextBox with the label LImporteAlarma. Its contents are a string,
    ''' so the same conversion rules apply as for the TCC amount boxes.
    ''' </summary>
    Friend WithEvents TImporteAlarma As System.Windows.Forms.TextBox
    Friend WithEvents LImporteAlarma As System.Windows.Forms.Label
    ''' <summary>
    ''' GrCentrosDefecto holds TCentroPagos, TCentroPrincipal and TCentroEntregaDefecto with their
    ''' labels.
    ''' </summary>
    Friend WithEvents GrCentrosDefecto As System.Windows.Forms.GroupBox
    Friend WithEvents Label217 As System.Windows.Forms.Label
    Friend WithEvents TCentroPagos As System.Windows.Forms.TextBox
    Friend WithEvents TCentroPrincipal As System.Windows.Forms.TextBox
    Friend WithEvents LCentroPagos As System.Windows.Forms.Label
    Friend WithEvents LCentroEntregaDefecto As System.Windows.Forms.Label
    Friend WithEvents TCentroEntregaDefecto As System.Windows.Forms.TextBox
    Friend WithEvents ChCasacion As System.Windows.Forms.CheckBox
    Friend WithEvents SL_Idioma As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView7 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LIdioma As System.Windows.Forms.Label
    Friend WithEvents TextBox69 As System.Windows.Forms.TextBox
    Friend WithEvents Label218 As System.Windows.Forms.Label
    ''' <summary>
    ''' TRefContratoAlim sits beside ChTieneContratoAlimentario and ChRequiereContratoAlimentario.
    ''' These are separate controls, and a state in one does not change the others unless a handler
    ''' makes it do so.
    ''' </summary>
    Friend WithEvents TRefContratoAlim As System.Windows.Forms.TextBox
    Friend WithEvents ChTieneContratoAlimentario As System.Windows.Forms.CheckBox
    Friend WithEvents ChRequiereContratoAlimentario As System.Windows.Forms.CheckBox
    Friend WithEvents Label219 As System.Windows.Forms.Label
    Friend WithEvents SL_LineasCalculadas As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView8 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' ChCliGenerico and ChProGenerico are independent check boxes, so both can be ticked at once
    ''' unless a handler prevents it.
    ''' </summary>
    Friend WithEvents ChCliGenerico As System.Windows.Forms.CheckBox
    Friend WithEvents ChProGenerico As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' PanelDomiciliaciones is a DevExpress PanelControl. Controls placed in it are children of the
    ''' panel, not of the form, so a search of the form's own Controls collection does not find them
    ''' unless it recurses.
    ''' </summary>
    Friend WithEvents PanelDomiciliaciones As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BTarifaPVP As System.Windows.Forms.Button
    Friend WithEvents TTarifaPVP As System.Windows.Forms.TextBox
    Friend WithEvents LTarifaPVP As System.Windows.Forms.Label
    ''' <summary>
    ''' ChAlbCRequiereContrato and ChAlbVRequiereContrato are two independent check boxes.
    ''' </summary>
    Friend WithEvents ChAlbCRequiereContrato As System.Windows.Forms.CheckBox
    Friend WithEvents ChAlbVRequiereContrato As System.Windows.Forms.CheckBox
    Friend WithEvents SL_TipoFamilia As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView9 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label220 As System.Windows.Forms.Label
    ''' <summary>
    ''' This lookup is declared with the DorraLor type rather than the DevExpress SearchLookUpEdit used
    ''' by the other SL_ fields. Members called on those fields are available here only if that type
    ''' provides them.
    ''' </summary>
    Friend WithEvents SL_CanalEnvioDoc As DorraLor.StrSearchLookupEdit
    ''' <summary>
    ''' TMvPlus, TMVIdTarifa, TMVBon01 and TMVBon02 are plain TextBoxes, so their values are strings
    ''' until converted.
    ''' </summary>
    Friend WithEvents TMvPlus As System.Windows.Forms.TextBox
    Friend WithEvents Label221 As System.Windows.Forms.Label
    Friend WithEvents TMVIdTarifa As System.Windows.Forms.TextBox
    Friend WithEvents Label222 As System.Windows.Forms.Label
    ''' <summary>
    ''' XtraTabCContabilidad and XtraTabC_Observaciones are DevExpress XtraTabControls, not Windows
    ''' Forms TabControls. Pages are hidden through XtraTabPage.PageVisible and the current page is
    ''' SelectedTabPage, so SSTab1-style TabPages code does not apply to them.
    ''' </summary>
    Friend WithEvents XtraTabCContabilidad As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageContabilidadCliente As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageContabilidadProveedor As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabC_Observaciones As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageObsPedido As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' TObsPedV and the other observation editors are DevExpress MemoEdits. Text gives the string
    ''' and EditValue holds the bound value, which can be Nothing when empty.
    ''' </summary>
    Friend WithEvents TObsPedV As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents XtraTabPageObsPreparacion As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsPrepPedV As DevExpress.XtraEditors.MemoEdit
    ''' <summary>
    ''' Each observation page except the order page has a PanelControl (PanelObsPreparacion,
    ''' PanelObsAlbV, PanelObsFra1, PanelObsFra2) declared with its MemoEdit.
    ''' </summary>
    Friend WithEvents PanelObsPreparacion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageObsAlbV As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsAlbV As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelObsAlbV As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageObsFra1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsFraV1 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelObsFra1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageObsFra2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObsFraV2 As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelObsFra2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TMVBon02 As System.Windows.Forms.TextBox
    Friend WithEvents Label224 As System.Windows.Forms.Label
    Friend WithEvents TMVBon01 As System.Windows.Forms.TextBox
    Friend WithEvents Label223 As System.Windows.Forms.Label
    ''' <summary>
    ''' PanelControl1 keeps its generic designer name, so its role shows only from its placement on
    ''' the form.
    ''' </summary>
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl

    ''' <summary>
    ''' Public and read or written by any code holding the instance. It is Nothing until assigned.
    ''' Visual Basic's = operator treats Nothing as equal to "", but calling a member such as Length
    ''' on it throws.
    ''' </summary>
    Public _CodTercero As String
    ''' <summary>
    ''' Public Boolean that defaults to False, so the form counts as not new unless some code sets
    ''' it to True before relying on it.
    ''' </summary>
    Public _EsNuevo As Boolean

    ''' <summary>
    ''' Dim at class level makes this field Private. It starts as Nothing and is unrelated to the
    ''' CoCamposCentros combo box apart from the name.
    ''' </summary>
    Dim _CamposCentros As String
    ''' <summary>
    ''' Private and not WithEvents, so no Handles clause can bind to its events. It stays Nothing
    ''' until assigned in code.
    ''' </summary>
    Private _FormDatos As DorraLor.__XtraForm.__Datos
    ''' <summary>
    ''' Private and Nothing until assigned, like _FormDatos, and not declared WithEvents.
    ''' </summary>
    Private _Vinculos As DorraLor.__Vinculos

End Class
End Namespace
