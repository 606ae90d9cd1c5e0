''' <summary>
''' Identification labels of an offal lot: the lot typed, an article and a label of type Matanza,
''' whose {LOTE} and article placeholders are filled before printing.
''' </summary>
Public Class frmDespojosLotes
    Private _core As __Core
    ''' <summary>
    ''' The three fields are filled only by successful selections, and BImprimir checks each one
    ''' before printing.
    ''' </summary>
    Private _codArticulo As String = ""
    Private _codEtiqueta As String = ""
    Private _formato As String = ""

    Public Sub New(core_ As __Core)
        InitializeComponent()
        _core = core_
    End Sub

    Private Sub frmDespojosLotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CancelButton = BCerrar
    End Sub

    Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
        Try
            ' VCad turns the selection result into text, and an empty result means the selection
            ' was cancelled.
            Dim cod As String = SL.Datos.VCad(_core.Empresa.Articulos.WinPantallaSeleccionar("{Codigo},{Nombre}", , , "{OmitirAnulados}"))
            If cod = "" Then Exit Sub
            _codArticulo = cod
            BArticulo.Text = cod & " " & _core.Empresa.Articulos.DimeNombre(cod)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEtiqueta_Click(sender As Object, e As EventArgs) Handles BEtiqueta.Click
        Try
            Dim cod As String = ""
            Dim formato As String = ""
            ' Unlike the E2 crate labels, no default label is preset here. The fields change only
            ' when a selection succeeds.
            If _core.Utilidades.Etiquetado.SeleccionaEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Matanza, cod, formato) Then
                _codEtiqueta = cod
                _formato = formato
                BEtiqueta.Text = cod
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        Try
            ' The checks run in order: lot, then article, then label. Only the first one missing
            ' is reported.
            If TLote.Text.Trim = "" Then MsgBox("Indique el lote") : TLote.Focus() : Exit Sub
            If _codArticulo = "" Then MsgBox("Seleccione el artículo") : Exit Sub
            If _formato = "" Then MsgBox("Seleccione la etiqueta") : Exit Sub
            ' Replace returns a new string and _formato stays unchanged, so the next print, with
            ' another lot, starts again from the placeholders.
            Dim texto As String = _formato.Replace("{LOTE}", TLote.Text.Trim)
            ' The article's variables are filled after {LOTE}, in the text that already carries
            ' the lot.
            texto = _core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(texto, _codArticulo)
            ' The number of copies is the NumericUpDown value rounded by CInt.
            If _core.Utilidades.Etiquetado.ImprimeEtiqueta(__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Matanza, texto, CInt(NNumero.Value)) Then
                ' The label's use is recorded only when printing succeeded; a failed print shows
                ' no message here.
                _core.Empresa.Etiquetas.RegistrarUltimoUsoEtiqueta(_codEtiqueta)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub frmDespojosLotes_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then BImprimir_Click(BImprimir, EventArgs.Empty)
    End Sub
End Class
