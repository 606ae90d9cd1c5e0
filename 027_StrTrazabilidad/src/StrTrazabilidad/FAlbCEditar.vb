Imports CalriRia.CalriRia.__Core.__Empresa
Imports DevExpress.XtraBars.Navigation
Imports CalriRia.__Core.__DB.Entity
Imports CalriRia.__Core.__DB
Imports CalriRia.__Core

Namespace StrTrazabilidad
Partial Friend Class FAlbCEditar

  Private _hayCambios As Boolean
  Public _CodigoPedido As String
  Public _CodTercero As String
  Public _TipoTercero As String
  Public _EsPedido As Boolean
  Public _EsNuevo As Boolean
  Public _EsBackup As Boolean
  Public _PrepararPedido As Boolean
  Private _TablaC As String
  Private _TablaL As String
  Private _TablaR As String

  Private _Eventos As SW.Form.__Eventos

  Private _PSetting As System.Drawing.Printing.PrinterSettings

  Private _Inicializado As Boolean
  Private _FormatoDiv As String

  Private _Estado As String
  Private _EstaConformado As Boolean
  Private _EstaCerrado As Boolean
  Private _EsAlbaranDirecto As Boolean

  Private _StrGridFirmas As DorraLor.XtraGridManager
  Private _StrGridLineasOri As DorraLor.XtraGridManager

  Private _DsLineas As System.Data.DataSet

  ''' <summary>
  ''' These column positions are ReadOnly, so only a declaration or a constructor can assign them.
  ''' With no initializer here, each stays 0 unless a constructor sets it, and every such unset
  ''' column would point at the same first column.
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

  ''' <summary>
  ''' Same ReadOnly rule as the column positions above.
  ''' </summary>
  Private ReadOnly _ColImporteBruto As Integer

  ''' <summary>
  ''' Same ReadOnly rule as the column positions above.
  ''' </summary>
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


End Class
End Namespace
