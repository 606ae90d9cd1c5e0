' Opens an order or delivery note for editing. Load first derives the header, line and "R" table
' names from _EsBackup, fills the currency, operation-type and warehouse lists, and wires the
' supplier lookup and the line-grid handlers. It then either prepares an empty document or calls
' RellenaPedido for a saved one. Fields carry that state to the rest of the form: the _Col*
' indices address line cells, _TablaC/_TablaL/_TablaR name the tables, and _Inicializado is set
' only when Load finishes without an exception.
Imports CalriRia.CalriRia.__Core.__Empresa
Imports DevExpress.XtraBars.Navigation
Imports CalriRia.__Core.__DB.Entity
Imports CalriRia.__Core.__DB
Imports CalriRia.__Core

Namespace StrTrazabilidad
Partial Friend Class FAlbCEditar

  Private _hayCambios As Boolean
  ''' <summary>
  ''' Callers set these fields before the form loads, but Load recomputes _EsNuevo from
  ''' _CodigoPedido, so a caller's own value for _EsNuevo is overwritten.
  ''' </summary>
  Public _CodigoPedido As String
  Public _CodTercero As String
  Public _TipoTercero As String
  Public _EsPedido As Boolean
  Public _EsNuevo As Boolean
  ''' <summary>
  ''' Passed to StrT.Doc.AlbC.Tabla for each of the three table names.
  ''' </summary>
  Public _EsBackup As Boolean
  Public _PrepararPedido As Boolean
  Private _TablaC As String
  Private _TablaL As String
  Private _TablaR As String

  Private _Eventos As SW.Form.__Eventos

  Private _PSetting As System.Drawing.Printing.PrinterSettings

  ''' <summary>
  ''' Stays False if Load throws, because the assignment is the last step inside its Try.
  ''' </summary>
  Private _Inicializado As Boolean
  Private _FormatoDiv As String

  Private _Estado As String
  Private _EstaConformado As Boolean
  Private _EstaCerrado As Boolean
  Private _EsAlbaranDirecto As Boolean

  ''' <summary>
  ''' Bound in Load to the "AlbCFirmas" table of dbComunes.
  ''' </summary>
  Private _StrGridFirmas As DorraLor.XtraGridManager
  Private _StrGridLineasOri As DorraLor.XtraGridManager

  Private _DsLineas As System.Data.DataSet

  ''' <summary>
  ''' These column positions are ReadOnly: the constructor sets them.
  ''' </summary>
  Private ReadOnly _ColCodPedido As Integer
  Private ReadOnly _ColLinea As Integer
  Private ReadOnly _ColUdPedido As Integer
  Private ReadOnly _ColKgPedido As Integer
  Private ReadOnly _ColCodArticulo As Integer
  Private ReadOnly _ColConcepto As Integer
  Private ReadOnly _ColDescripcion As Integer
  Private ReadOnly _ColEnvase As Integer
  Private ReadOnly _ColCentroCoste As Integer
  Private ReadOnly _ColPrecio As Integer
  Private ReadOnly _ColUd As Integer
  Private ReadOnly _ColUdAlbaran As Integer
  Private ReadOnly _ColKgAlbaran As Integer

  Private ReadOnly _ColImporteBruto As Integer

  Private ReadOnly _ColTipoPrecio As Integer
  Private ReadOnly _ColTipIva As Integer
  Private ReadOnly _ColPorcIva As Integer
  Private ReadOnly _ColUdIni As Integer
  Private ReadOnly _ColkgIni As Integer

  Private _ClEvT As CalriRia.__Core.__Empresa.__Terceros.__EventosTercero

  'REALMENTE SON TODAS LAS RELACIONES ERAN DE LOS CONTROLES DE LA CABECERA
  Private _grLin As SW.Form.Control.__DataGr
  Private _grRes As SW.Form.Control.__DataGr

  Private _grDet1 As SW.Form.Control.__DataGr
  Private _grDet2 As SW.Form.Control.__DataGr


  ''' <summary>The line columns in the order of RellenaLineas' SELECT.</summary>
  Public Sub New()
    InitializeComponent()
    ' Indices run 0 to 18 with no gaps, so the grid needs 19 columns in this order; inserting a
    ' column means renumbering every later index, e.g. _ColPrecio = 9 is the tenth column.
    _ColCodPedido = 0 : _ColLinea = 1 : _ColUdPedido = 2 : _ColKgPedido = 3 : _ColCodArticulo = 4
    _ColConcepto = 5 : _ColDescripcion = 6 : _ColEnvase = 7 : _ColCentroCoste = 8 : _ColPrecio = 9
    _ColUd = 10 : _ColUdAlbaran = 11 : _ColKgAlbaran = 12 : _ColImporteBruto = 13 : _ColTipoPrecio = 14
    _ColTipIva = 15 : _ColPorcIva = 16 : _ColUdIni = 17 : _ColkgIni = 18
  End Sub

  ''' <summary>
  ''' Shows the order or delivery note of _CodigoPedido, or a new one (dated today, for the supplier
  ''' the caller put in TTercero) whose header and lines are saved by TSB_Grabar.
  ''' </summary>
  Private Sub FAlbCEditar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Try
      ' Runs first in Load, so the table names are set before RellenaLineas or RellenaPedido is
      ' called.
      _TablaC = StrT.Doc.AlbC.Tabla("C", _EsBackup) : _TablaL = StrT.Doc.AlbC.Tabla("L", _EsBackup) : _TablaR = StrT.Doc.AlbC.Tabla("R", _EsBackup)
      _PSetting = New System.Drawing.Printing.PrinterSettings
      _FormatoDiv = _ST.Core.Empresa.FormatoMoneda
      ' In VB both Nothing and "" compare equal to "", so either value opens a new document.
      _EsNuevo = (_CodigoPedido = "")
      _StrGridFirmas = New DorraLor.XtraGridManager(GridFirmas, _ST.Core.dbComunes, "AlbCFirmas", "", "")
      _ST.Core.Sistema.Monedas.WinRellenaCombo(CoDivisa, False, "{OmitirAnulados}", "{CampoNombre}", True, False, "", True, "")
      _ST.Core.Sistema.TiposOperacion.WinRellenaCombo(CoTipoOperacion, True, False)
      _ST.Core.Empresa.Almacen.Almacenes.WinRellenaCombo(SL_Almacen, "{OmitirAnulados}", "{CampoNombre}", False, "", "", False)
      _ClEvT = New CalriRia.__Core.__Empresa.__Terceros.__EventosTercero(_ST.Core)
      ' The operation-type combo is passed only for a new document; a saved one gets Nothing
      ' there.
      _ClEvT.AsignarEventos(True, "P", BTipoTercero, LTipoTercero, BTercero, TTercero, BCentro, TCentro, If(_EsNuevo, CoTipoOperacion, Nothing), Nothing, LTercero, LCentro, BLineas, TSL_Info, ImBloqueo)
      AddHandler StrGrLineas.StrGr.CellBeginEdit, AddressOf DataGrLineas_CellBeginEdit
      AddHandler StrGrLineas.StrGr.CellEnter, AddressOf DataGrLineas_CellEnter
      AddHandler StrGrLineas.StrGr.CellMouseDown, AddressOf DataGrLineas_CellMouseDown
      AddHandler StrGrLineas.StrGr.CellEndEdit, AddressOf DataGrLineas_CellEndEdit
      AddHandler StrGrLineas.StrGr.KeyDown, AddressOf DataGrLineas_KeyDown
      AddHandler StrGrLineas.StrGr.UserDeletingRow, AddressOf DataGrLineas_UserDeletingRow
      If _EsNuevo Then
        TFechaPedido.Text = Format(_ST.Core.Fecha, "d")
        TFechaEntrega.Text = Format(_ST.Core.Fecha, "d")
        ' Runs only when the caller pre-filled TTercero; an empty box leaves the supplier unset.
        If TTercero.Text <> "" Then _ClEvT.ColocaTercero(False)
        ' Defaults to the first currency when none is selected; an empty list leaves SelectedIndex
        ' at -1.
        If CoDivisa.SelectedIndex < 0 AndAlso CoDivisa.Items.Count > 0 Then CoDivisa.SelectedIndex = 0
        ' The currency's rates, as RellenaPedido shows a saved document's: each save writes them back.
        Dim cambioEur As Double
        ' One rate is returned and the euro rate is written into cambioEur, which the next line
        ' shows.
        LCambio_0.Text = Format(_ST.Core.Sistema.Monedas.DimeCambioPTS(CoDivisa.Text.VCad(""), cambioEur), "")
        LCambio_1.Text = Format(cambioEur, "")
        ' The line grid is filled before PermitirDatos runs.
        RellenaLineas()
        PermitirDatos()
      Else
        RellenaPedido()
      End If
      _Inicializado = True
    Catch ex As Exception
      ' Any failure in the steps above is reported here, and _Inicializado remains False.
      SW.Util.MostrarError(ex, "")
    End Try
  End Sub

End Class
End Namespace
