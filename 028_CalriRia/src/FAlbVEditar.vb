' Lets a user edit a sales order or delivery note; the _EsPedido flag chooses which one, both for
' the permission check and for the default document type. Callers set the public fields (document
' code, third party, centre, flags) before the form loads, because Load reads them. Load creates
' the helper objects, fills the combos and column indices, seeds dates and customer for a new
' document, then calls Rellenar. The _Rellenando flag is raised for the whole load and cleared in
' Finally. F3 runs the same handler as the save button.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base

Imports DorraLor
Imports StrControles
Imports DrameZa
Imports NorsaNia

Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors

Imports SW.Form
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls
Imports StrTextExtractor
Imports DevExpress.Data
Imports DevExpress.Utils.Win
Imports StrConfig
Imports SW.Clases
Imports CalriRia.__Producto.__Etiquetas
Imports CalriRia.__Empresa.__SondeoEnvases

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FAlbVEditar
	Inherits System.Windows.Forms.Form

	Private components As System.ComponentModel.IContainer

	Friend WithEvents GrDocumento As System.Windows.Forms.GroupBox
	Friend WithEvents LNumero As System.Windows.Forms.Label
	Friend WithEvents LCodPedido As System.Windows.Forms.Label
	Friend WithEvents TabCabecera As System.Windows.Forms.TabPage
	Friend WithEvents GrCondiciones As System.Windows.Forms.GroupBox
	Friend WithEvents TabLineas As System.Windows.Forms.TabPage
	Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
	Friend WithEvents CoCodigo As System.Windows.Forms.ComboBox
	Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
	Friend WithEvents TSB_Detalle2RehacerLista As System.Windows.Forms.ToolStripButton
	Friend WithEvents TSB_Detalle2CopiarLista As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents TSB_CambiarLinea As System.Windows.Forms.ToolStripButton
	Friend WithEvents BFiltrar As System.Windows.Forms.Button
	Friend WithEvents TabResumen As System.Windows.Forms.TabPage
	Friend WithEvents TabDetalle As System.Windows.Forms.TabPage
	Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
	Friend WithEvents TSB_Detalle1RehacerLista As System.Windows.Forms.ToolStripButton
	Friend WithEvents TSB_Detalle1Copiar As System.Windows.Forms.ToolStripButton
	Friend WithEvents TabObservacion As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents MenuPrecios As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents MostrarTarifaMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MostrarUltimosPreciosDelClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MostrarUltimosPreciostodosMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents GrComercial As System.Windows.Forms.GroupBox
    Friend WithEvents TSB_GrabarDejandoAbierto As ToolStripButton
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    Friend WithEvents ExpMercanciaColgadaMenuItem As ToolStripMenuItem
    Friend WithEvents BExpMercanciaColgada As Button
    Friend WithEvents GrAlmacen As GroupBox
    Friend WithEvents LAlmacen As Label
    Friend WithEvents SL_Almacen As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView2 As GridView
    Friend WithEvents SplitObs1 As SplitContainerControl
    Friend WithEvents PanelControl1 As PanelControl
    Friend WithEvents LObsPedido As LabelControl
    Friend WithEvents SplitObs2 As SplitContainerControl
    Friend WithEvents PanelControl2 As PanelControl
    Friend WithEvents LObsExpedicion As LabelControl
    Friend WithEvents PanelControl3 As PanelControl
    Friend WithEvents LabelControl2 As LabelControl
    Friend WithEvents GrAcceso As GroupBox
    Friend WithEvents Label61 As Label
    Friend WithEvents BIdAcceso As Button
    Friend WithEvents GridLineasOri As GridControl
    Friend WithEvents GridView3 As GridView
    Friend WithEvents PanelControl4 As PanelControl
    Friend WithEvents RaPedidoOriginalDetallado As RadioGroup
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label63 As Label
    Friend WithEvents BPreparacionPrev As Button
    Friend WithEvents Label62 As Label
    Friend WithEvents BCierrePrev As Button
    Friend WithEvents GridDetalle As GridControl
    Friend WithEvents GridView1 As GridView
    Friend WithEvents GridDetalleLinea As GridControl
    Friend WithEvents GridView4 As GridView
    Friend WithEvents GridResumen As GridControl
    Friend WithEvents GridView5 As GridView

    ''' <summary>
    ''' Core object received in the constructor; Load reads company currency format, working date,
    ''' currency list and permissions from it, so it must be set before Load runs.
    ''' </summary>
    Private _core As __Core
    ''' <summary>
    ''' An empty code means a new document: Load then writes today's dates and any preset third
    ''' party into the header before calling Rellenar.
    ''' </summary>
    Public _CodigoPedido As String
    Public _CodTercero As String
    Public _CodCentro As String
    Public _TipoTercero As String
    ''' <summary>
    ''' True for an order: the permission prefix becomes PEDV and CoTipoAlb starts on the blank
    ''' entry; False gives ALBV and "R".
    ''' </summary>
    Public _EsPedido As Boolean
    Public _Preparar As Boolean
    Public _EsAlbaranDirecto As Boolean
    Private _Eventos As SW.Form.__Eventos
    Private _PSetting As System.Drawing.Printing.PrinterSettings
    Private _Inicializado As Boolean
    Private _FormatoDiv As String
    Private _Estado As String
    Private _EstaConformado As Boolean
    Private _EstaFacturado As Boolean
    Private _EstaCerrado As Boolean
    Public _EsRectificativo As Boolean
    Public _RectificaA As String
    Private _DsLineas As System.Data.DataSet
    ''' <summary>
    ''' Column indices filled by AsignarColumnas with fixed values 0 to 26; they only stay correct
    ''' while the grid's column order matches that numbering.
    ''' </summary>
    Private _ColCodPedido As Integer
    Private _ColLinea As Integer
    Private _ColUdPedido As Integer
    Private _ColKgPedido As Integer
    Private _ColCodArticulo As Integer
    Private _ColConcepto As Integer
    Private _ColDescripcion As Integer
    Private _ColEstado As Integer
    Private _ColPrecio As Integer
    Private _ColUdAlbaran As Integer
    Private _ColKgAlbaran As Integer
    Private _ColImporteBruto As Integer
    Private _ColTipoPrecio As Integer
    Private _ColTipIva As Integer
    Private _ColPorcIva As Integer
    Private _ColPorcRe As Integer
    Private _ColDesc1 As Integer
    Private _ColDesc2 As Integer
    Private _ColDesc3 As Integer
    Private _ColDesc4 As Integer
    Private _ColDesc5 As Integer
    Private _ColLote As Integer
    Private _ColUdSonCalculadas As Integer
    Private _ColKgSonCalculados As Integer
    Private _ColOrden As Integer
    Private _ColUdIni As Integer
    Private _ColkgIni As Integer
    Private _ClEvT As __Core.__Empresa.__Terceros.__EventosTercero
    ''' <summary>
    ''' Set to True by the Activated handler on the form's first activation.
    ''' </summary>
    Private _FormularioActivado As Boolean
    ''' <summary>
    ''' True while Load fills the controls; the Finally block clears it even when loading fails.
    ''' </summary>
    Private _Rellenando As Boolean
    ''' <summary>
    ''' Working date of a new document, parsed back from TFecha_1 after Load writes it.
    ''' </summary>
    Private _FechaAnterior As Date
    ''' <summary>
    ''' Number of discounts per line; a value of 0 at load time becomes 1, and the menu text then
    ''' shows "Número de descuentos en línea: 1".
    ''' </summary>
    Private _NDtos As Integer
    Private _StrGridLineasOri As DorraLor.XtraGridManager
    Private _StrGridDetalle As DorraLor.XtraGridManager
    Private _StrGridDetalleLinea As DorraLor.XtraGridManager
    Private _StrGridResumen As DorraLor.XtraGridManager
    Private _lineas As LineasOriginales()
    Private _ctr_VerDetalleMenuItem As System.Windows.Forms.CheckBox
    Private _ctr_PermitirCambiarLoteMenuItem As System.Windows.Forms.CheckBox
    Private _ctr_PermitirNuevaLineaAlPrepararMenuItem As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Controls are created first, then the core is stored; Load uses the core, so the form must
    ''' not be shown before construction completes.
    ''' </summary>
    Public Sub New(core_ As __Core)
        InitializeComponent()
        _core = core_
    End Sub

    ''' <summary>
    ''' Grid column positions, in the order RellenaLineas selects the line columns.
    ''' </summary>
    Private Sub AsignarColumnas()
        _ColCodPedido = 0 : _ColLinea = 1 : _ColUdPedido = 2 : _ColKgPedido = 3 : _ColCodArticulo = 4
        _ColConcepto = 5 : _ColDescripcion = 6 : _ColEstado = 7 : _ColPrecio = 8 : _ColUdAlbaran = 9
        _ColKgAlbaran = 10 : _ColImporteBruto = 11 : _ColTipoPrecio = 12 : _ColTipIva = 13 : _ColPorcIva = 14
        _ColPorcRe = 15 : _ColDesc1 = 16 : _ColDesc2 = 17 : _ColDesc3 = 18 : _ColDesc4 = 19 : _ColDesc5 = 20
        _ColLote = 21 : _ColUdSonCalculadas = 22 : _ColKgSonCalculados = 23 : _ColOrden = 24 : _ColUdIni = 25 : _ColkgIni = 26
    End Sub

    ''' <summary>
    ''' Opens the document given in _CodigoPedido, or a new order or delivery note (with the customer
    ''' in _TipoTercero/_CodTercero/_CodCentro when the caller gives one).
    ''' </summary>
    Private Sub FAlbVEditar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Raised before any combo or text box is changed so the whole filling phase runs with
            ' the flag set.
            _Rellenando = True
            _Eventos = New SW.Form.__Eventos
            _ClEvT = New __Core.__Empresa.__Terceros.__EventosTercero(_core)
            _PSetting = New System.Drawing.Printing.PrinterSettings
            _FormatoDiv = _core.Empresa.FormatoMoneda
            ' Any nonzero value set by a caller before Load is kept; only zero is replaced by the
            ' default of 1.
            If _NDtos = 0 Then _NDtos = 1
            NumeroDtosLinMenuItem.Text = "Número de descuentos en línea: " & _NDtos.ToString
            AsignarColumnas()
            CoPrioridad.Items.AddRange({"Normal", "1", "2"})
            CoTipoExpedicion.Items.AddRange({"Cliente", "Proveedor"})
            CoTipoAlb.Items.AddRange({"", "R", "D", "F", "U", "S"})
            _core.Sistema.Monedas.WinRellenaCombo(CoDivisa, False, "{OmitirAnulados}", "{CampoNombre}", True, False, "", True, "")
            CoPrioridad.SelectedIndex = 0
            ' Index 0 of CoTipoAlb is the blank type and index 1 is "R", following the order of
            ' the AddRange call above.
            CoTipoAlb.SelectedIndex = If(_EsPedido, 0, 1)
            CoTipoExpedicion.SelectedIndex = 0
            If _CodigoPedido = "" Then
                ' TFecha_0 gets the current date and time in general format ("G"), while TFecha_1
                ' gets only the core's working date in short format ("d").
                TFecha_0.Text = Format(Now, "G")
                TFecha_1.Text = Format(_core.Fecha, "d")
                ' CDate parses the text just written with the current culture, so the round trip
                ' gives back the core's working date.
                _FechaAnterior = CDate(TFecha_1.Text)
                If _TipoTercero <> "" Then LTipoTercero.Text = _TipoTercero
                ' The third party is preset only when a code is given; its centre is copied as
                ' given, even if empty, and ColocaTercero runs after both boxes are filled.
                If _CodTercero <> "" Then
                    TTercero.Text = _CodTercero
                    TCentro.Text = _CodCentro
                    _ClEvT.ColocaTercero(False)
                End If
                ' Falls back to the first currency only when the combo has items and nothing is
                ' selected; an empty list leaves it unselected.
                If CoDivisa.SelectedIndex < 0 AndAlso CoDivisa.Items.Count > 0 Then CoDivisa.SelectedIndex = 0
            End If
            ' Runs for both new and existing documents; _Inicializado becomes True only if
            ' Rellenar returns without an exception.
            Rellenar()
            _Inicializado = True
        Catch ex As Exception
            ' An error in any step is shown to the user and the form stays open, with
            ' _Inicializado still False.
            SW.Util.MostrarError(ex, "")
        Finally
            _Rellenando = False
        End Try
    End Sub

    Private Sub FAlbVEditar_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        _FormularioActivado = True
    End Sub

    Private Sub FAlbVEditar_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F3 saves only while the save button is visible and enabled, so it obeys the same rules
        ' as clicking it; Handled stops further processing of the key.
        If e.KeyCode = Keys.F3 AndAlso TSB_Grabar.Visible AndAlso TSB_Grabar.Enabled Then
            e.Handled = True
            TSB_Grabar_Click(TSB_Grabar, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Editing needs PEDV_EDITAR for an order and ALBV_EDITAR for a delivery note.
    ''' </summary>
    Private Function TienePermisosEditar() As Boolean
        ' For an order the code checked is "PEDV_EDITAR"; for a delivery note it is "ALBV_EDITAR".
        Return _core.Permisos.TienePermisos(If(_EsPedido, "PEDV", "ALBV") & "_EDITAR", False)
    End Function

    ''' <summary>
    ''' The header needs a third-party type and code and valid dates before it is saved.
    ''' </summary>
    Private Function ComprobarDatos() As Boolean
        ' Checks run in order and stop at the first failure, which shows a message, moves focus
        ' where there is a field to fix, and returns False.
        If LTipoTercero.Text = "" Then
            MsgBox("Indique el tipo de tercero")
            Return False
        End If
        If TTercero.Text = "" Then
            ' The prompt reuses the caption of the third-party label in lower case, so it follows
            ' whatever that label shows.
            MsgBox("Indique el " & LLTercero.Text.ToLower)
            TTercero.Focus()
            Return False
        End If
        ' Both header dates must parse; if either fails, focus moves to TFecha_1 even when only
        ' TFecha_0 is wrong.
        If Not IsDate(TFecha_0.Text) OrElse Not IsDate(TFecha_1.Text) Then
            MsgBox("Fecha incorrecta")
            TFecha_1.Focus()
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Locks or frees the third party and centre of the document.
    ''' </summary>
    Private Function PermitirCliente(permitir As Boolean) As Boolean
        ' The code and centre boxes are disabled, while their lookup buttons are hidden rather
        ' than disabled; the function always returns True.
        BTipoTercero.Enabled = permitir
        TTercero.Enabled = permitir
        BTercero.Visible = permitir
        TCentro.Enabled = permitir
        BCentro.Visible = permitir
        Return True
    End Function
End Class
