' Declares the controls and state fields of a Windows Forms window, as one part of the partial
' class FMatVPartida. The window's controls are spread over header, observation, detail,
' transport, other-data and expected-settlement tab pages. Every control is a Friend WithEvents
' field, so handlers in any part of the class can attach through Handles clauses, and any code in
' the same assembly can read or change the controls directly. The last fields hold state rather
' than controls: a public integer z_Id and three separate __EventosTercero references. Because the
' class is partial, all of its parts share these fields and must agree on their names and types.
Imports DorraLor.StrEvtControles
Imports StrExtensiones
Imports StrLib._StrLib
Imports System.Data.Common

Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FMatVPartida
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Field declaration order has no effect on layout, z-order or tab order; those come from how
    ''' the controls are added to their containers and from their properties. Reordering this list
    ''' is harmless, but renaming a field breaks every Handles clause and reference that uses the
    ''' old name.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Grabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A TabPage field only becomes a visible tab once it is added to a TabControl's TabPages
    ''' collection, such as that of TabC. Removing a page from that collection hides its controls
    ''' without disposing them or clearing their values.
    ''' </summary>
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabCabecera As System.Windows.Forms.TabPage
    Friend WithEvents TabObservacion As System.Windows.Forms.TabPage
    Friend WithEvents GrPrincipal As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' TId and the identification boxes TEmpresa, TDelega, TEjercicio, TSerie and TNumero are plain
    ''' TextBoxes, so their values are always strings. Code that treats them as numbers has to
    ''' convert them and decide what an empty Text means; for example, Integer.Parse("") throws,
    ''' while Integer.TryParse returns False and leaves 0.
    ''' </summary>
    Friend WithEvents TId As System.Windows.Forms.TextBox
    Friend WithEvents LExpedientes As System.Windows.Forms.Label
    Friend WithEvents TNumero As System.Windows.Forms.TextBox
    Friend WithEvents TSerie As System.Windows.Forms.TextBox
    Friend WithEvents TEjercicio As System.Windows.Forms.TextBox
    Friend WithEvents TDelega As System.Windows.Forms.TextBox
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GrProveedor As System.Windows.Forms.GroupBox
    Friend WithEvents LCentro As System.Windows.Forms.Label
    Friend WithEvents LTercero As System.Windows.Forms.Label
    Friend WithEvents TCentro As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This group pairs a code TextBox with a lookup Button and a name Label, as in TCentro/BCentro
    ''' and TTercero/BTercero, with BTipoTercero beside LTipoTerceroNombre. The Entrador and Tte
    ''' groups below repeat the same tipo, tercero and centro pattern under parallel names.
    ''' </summary>
    Friend WithEvents BCentro As System.Windows.Forms.Button
    Friend WithEvents TTercero As System.Windows.Forms.TextBox
    Friend WithEvents BTercero As System.Windows.Forms.Button
    Friend WithEvents BTipoTercero As System.Windows.Forms.Button
    Friend WithEvents LTipoTerceroNombre As System.Windows.Forms.Label
    Friend WithEvents LLTercero As System.Windows.Forms.Label
    Friend WithEvents l_l_2 As System.Windows.Forms.Label
    Friend WithEvents l_l_5 As System.Windows.Forms.Label
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents GrFechaEntrega As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Dates such as TFecha and TFechaCierre are held in TextBoxes rather than date pickers. A
    ''' value is therefore only a date once parsed, and the result depends on the current culture;
    ''' "03/04" is read as 3 April with day-first settings and as March 4 with month-first ones.
    ''' </summary>
    Friend WithEvents TFecha As System.Windows.Forms.TextBox
    Friend WithEvents BFecha As System.Windows.Forms.Button
    Friend WithEvents LFecha_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LExportadoPor As System.Windows.Forms.Label
    Friend WithEvents LFechaExportacion As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LCreadoPor As System.Windows.Forms.Label
    Friend WithEvents LFechaCreacion As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LAnuladoPor As System.Windows.Forms.Label
    Friend WithEvents LFechaAnulacion As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TFechaCierre As System.Windows.Forms.TextBox
    Friend WithEvents BFechaCierre As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The values CoEstado can show are not fixed by this declaration; they come from the Items or
    ''' DataSource given to the control. Whether the user can also type free text depends on its
    ''' DropDownStyle.
    ''' </summary>
    Friend WithEvents CoEstado As System.Windows.Forms.ComboBox
    Friend WithEvents TabDetalle As System.Windows.Forms.TabPage
    ''' <summary>
    ''' TS1 is a second strip, separate from ToolStrip1. A ToolStripItem belongs to only one strip's
    ''' Items at a time, so adding a button to another strip removes it from the first.
    ''' </summary>
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolTip1 is a component rather than a control. A tip is attached to each control by calling
    ''' SetToolTip with that control, and it is not tied to the control's own lifetime.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TExplotacion As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LExplotacion As System.Windows.Forms.Label
    Friend WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Friend WithEvents LTipoTercero As System.Windows.Forms.Label
    Friend WithEvents TGuia As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The weight and head-count values in this group are Labels, so they are output only and the
    ''' user cannot type into them. Code that reads them back gets formatted text, not numbers.
    ''' </summary>
    Friend WithEvents LPesoNeto As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LNetoDecomisado As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents LPesoNetoSd As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LNAnimales As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LPesoNetoConOreo As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Entrador group mirrors the main tercero group, with its own tipo, tercero and centro
    ''' boxes, buttons and name labels. Each group has its own fields, so editing one group never
    ''' changes another's controls.
    ''' </summary>
    Friend WithEvents GrEntrador As System.Windows.Forms.GroupBox
    Friend WithEvents LEntradorTipo As System.Windows.Forms.Label
    Friend WithEvents LEntradorCentroNombre As System.Windows.Forms.Label
    Friend WithEvents LEntradorTerceroNombre As System.Windows.Forms.Label
    Friend WithEvents TEntradorCentro As System.Windows.Forms.TextBox
    Friend WithEvents BEntradorCentro As System.Windows.Forms.Button
    Friend WithEvents TEntradorTercero As System.Windows.Forms.TextBox
    Friend WithEvents BEntradorTercero As System.Windows.Forms.Button
    Friend WithEvents BEntradorTipo As System.Windows.Forms.Button
    Friend WithEvents LEntradorTipoNombre As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' ChGenerarCompraAnimales, like ChMaquila, ChLiquidado and ChLiqVivo, exposes Checked as a
    ''' Boolean. CheckState has a third Indeterminate value only when ThreeState is enabled on the
    ''' box.
    ''' </summary>
    Friend WithEvents ChGenerarCompraAnimales As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Every settlement entry in GrLiquidaciones, including the user and invoice references, is a
    ''' Label and therefore read-only for the user. Any change to these values has to come from
    ''' code.
    ''' </summary>
    Friend WithEvents GrLiquidaciones As System.Windows.Forms.GroupBox
    Friend WithEvents LFraEntradorEliminacionRes As System.Windows.Forms.Label
    Friend WithEvents LFraEntradorCompraAnimales As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents LFraCompraCueros As System.Windows.Forms.Label
    Friend WithEvents LFraVentaMaquila As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents LUsuarioLiquidacion As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TVolante As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TMatadero As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The transport page gathers its own set of fields: tipo, code, centro, driver, plates, NIF,
    ''' number, price and amount. Each is a separate TextBox or Label named with the Tte prefix, so
    ''' transport data does not share controls with the other groups.
    ''' </summary>
    Friend WithEvents TabTransporte As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TTteConductor As System.Windows.Forms.TextBox
    Friend WithEvents TTteMatricula As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents LTteTipo As System.Windows.Forms.Label
    Friend WithEvents LTteCentroNombre As System.Windows.Forms.Label
    Friend WithEvents LTteCodigoNombre As System.Windows.Forms.Label
    Friend WithEvents TTteCentro As System.Windows.Forms.TextBox
    Friend WithEvents BTteCentro As System.Windows.Forms.Button
    Friend WithEvents TTteCodigo As System.Windows.Forms.TextBox
    Friend WithEvents BTteCodigo As System.Windows.Forms.Button
    Friend WithEvents BTteTipo As System.Windows.Forms.Button
    Friend WithEvents LTteTipoNombre As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TTteObservacion As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TTteNif As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TabOtrosDatos As System.Windows.Forms.TabPage
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents GrOtrosDatos As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents ChMaquila As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CoComercial is a ComboBox like CoEstado. Its list comes from the items or data source
    ''' assigned to it, and SelectedIndex is -1 while nothing is chosen.
    ''' </summary>
    Friend WithEvents CoComercial As System.Windows.Forms.ComboBox
    Friend WithEvents GrMaquila As System.Windows.Forms.GroupBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents TSB_Terceros As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TTteImporte As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TTtePrecio As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TTteNumero As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents LUsuarioLiquidacionC As System.Windows.Forms.Label
    Friend WithEvents LFechaLiquidacionC As System.Windows.Forms.Label
    Friend WithEvents TSB_LiquidarCompra As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Incidencias As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' TSB_Opciones is a ToolStripSplitButton. Clicking its main part raises ButtonClick, while the
    ''' arrow opens its DropDownItems. An entry chosen from that drop-down raises its own Click, not
    ''' the split button's ButtonClick.
    ''' </summary>
    Friend WithEvents TSB_Opciones As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TSB_Pesos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Precios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_PrecioSeleccion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoverAOtraPartidaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_LiquidarMaquila As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents LTipoLiqC As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents LTipoLiqM As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents TabLiqPrevista As System.Windows.Forms.TabPage
    Friend WithEvents BPrecios As System.Windows.Forms.Button
    Friend WithEvents BImprimirLiqPrevista As System.Windows.Forms.Button
    Friend WithEvents Label66 As System.Windows.Forms.Label
    ''' <summary>
    ''' Percentages and amounts such as TPorcProntoPago, TPorcRetencion, TImporteDtoAnimal and
    ''' TImporteDto arrive as strings. Empty text and the decimal separator must be handled wherever
    ''' they are converted; "2,5" becomes 2.5 under a comma-decimal culture but fails or misreads
    ''' under a point-decimal one.
    ''' </summary>
    Friend WithEvents TPorcProntoPago As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TImporteDtoAnimal As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents ChLiquidado As System.Windows.Forms.CheckBox
    Friend WithEvents TPesoVivo As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ChLiqVivo As System.Windows.Forms.CheckBox
    Friend WithEvents TTipoAnimales As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents TPorcRetencion As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents TExplotacionComisionista As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents TImporteDto As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on the declarations use unqualified type names such as Button, TextBox and Label.
    ''' They depend on System.Windows.Forms being in scope through an import, since this file's own
    ''' Imports do not name it.
    ''' </summary>
    Friend WithEvents BImprimirTalon As Button
    Friend WithEvents TCodigoAutorizacion As TextBox
    Friend WithEvents Label75 As Label
    ''' <summary>
    ''' The trailer plate and seal boxes, TTteMatriculaRemolque and TTtePrecintoRemolque, are
    ''' ordinary TextBoxes in the transport set. Nothing in their declarations limits their length
    ''' or format.
    ''' </summary>
    Friend WithEvents TTtePrecintoRemolque As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents TTteMatriculaRemolque As TextBox
    Friend WithEvents Label74 As Label

    ''' <summary>
    ''' z_Id is Public and not WithEvents, so any code holding a reference to the form can read or
    ''' assign it, with no notification when it changes. As an Integer field it starts at 0 until
    ''' something assigns it.
    ''' </summary>
    Public z_Id As Integer
    ''' <summary>
    ''' The three __EventosTercero fields are not declared WithEvents, so Handles clauses cannot
    ''' bind to their events. Any handler has to be attached with AddHandler and detached with
    ''' RemoveHandler, and replacing the instance in a field does not move handlers from the old
    ''' object to the new one.
    ''' </summary>
    Private _ClEvT As CalriRia.__Core.__Empresa.__Terceros.__EventosTercero 'Tercero de Compras
    ''' <summary>
    ''' This field is kept apart from _ClEvT, so the Entrador group can hold its own
    ''' __EventosTercero instance independently of the purchase tercero.
    ''' </summary>
    Private _ClEvEntrador As CalriRia.__Core.__Empresa.__Terceros.__EventosTercero
    ''' <summary>
    ''' This field gives the transport group its own __EventosTercero instance, kept apart from the
    ''' other two fields.
    ''' </summary>
    Private _ClEvTTte As CalriRia.__Core.__Empresa.__Terceros.__EventosTercero

End Class
End Namespace
