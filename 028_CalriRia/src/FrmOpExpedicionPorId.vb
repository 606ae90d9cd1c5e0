''' <summary>
''' Ships scanned IDs onto a sales order through AlbV.ExpedicionPorId, one scan after another, and
''' lists what went onto the order.
''' </summary>
Public Class FrmOpExpedicionPorId
    Private _core As __Core
    Private _codPedido As String
    Private _idInicial As String
    ''' <summary>
    ''' Running totals for this form's session only, counting just the IDs that shipped
    ''' successfully.
    ''' </summary>
    Private _numIds As Integer
    Private _kgTotal As Decimal

    Public Sub New(core_ As __Core, codPedido_ As String, id_ As String)
        InitializeComponent()
        _core = core_
        _codPedido = codPedido_
        _idInicial = id_
    End Sub

    Private Sub FrmOpExpedicionPorId_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim nombreTercero As String = ""
            ' The optional arguments are skipped; only nombreTercero is used, to head the screen.
            _core.Empresa.Docs.AlbV.DimeTercero(_codPedido, , , nombreTercero)
            LPedido.Text = "Pedido: " & _codPedido & "  " & nombreTercero
            LInfo.Text = ""
            LTotales.Text = ""
            ' An ID handed in by the caller is shipped on load, before any scan.
            If _idInicial <> "" Then Expedir(_idInicial)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function Expedir(id As String) As Boolean
        Dim codArticulo As String = ""
        Dim kgs As Decimal = 0
        Dim uds As Decimal = 0
        Dim respError As String = ""
        ' The Resp arguments bring back the article, kilograms, units and error text of this one
        ' ID.
        If _core.Empresa.Docs.AlbV.ExpedicionPorId(_codPedido, 0, id, False, RespCodArticulo:=codArticulo, respKgs:=kgs, respUds:=uds, RespError:=respError) Then
            Dim it As New ListViewItem({id, codArticulo & " " & _core.Empresa.Articulos.DimeNombre(codArticulo), uds.ToString, Format(kgs, _core.FormatoPeso)})
            ' Inserting at index 0 keeps the newest scan at the top of the list.
            LV.Items.Insert(0, it)
            _numIds += 1
            ' For example, IDs of 12.5 kg and 10 kg give "2 IDs 22.5 kg", shown with FormatoPeso.
            _kgTotal += kgs
            LTotales.Text = _numIds & " IDs   " & Format(_kgTotal, _core.FormatoPeso) & " kg"
            LInfo.ForeColor = Color.DarkGreen
            LInfo.Text = "OK " & id
            Return True
        End If
        LInfo.ForeColor = Color.Red
        ' When ExpedicionPorId returns no error text, the message falls back to "no expedido".
        LInfo.Text = id & ": " & If(respError = "", "no expedido", respError)
        Return False
    End Function

    Private Sub TId_KeyDown(sender As Object, e As KeyEventArgs) Handles TId.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.SuppressKeyPress = True
        Try
            Dim id As String = TId.Text.Trim
            ' A blank scan is ignored, but the Finally block below still clears the box.
            If id <> "" Then Expedir(id)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        Finally
            ' Runs even after an error, so the next scan always starts in an empty, focused box.
            TId.Text = ""
            TId.Focus()
        End Try
    End Sub

    Private Sub FrmOpExpedicionPorId_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F11 closes the form; the IDs already shipped stay on the order.
        If e.KeyCode = Keys.F11 Then Close()
    End Sub
End Class
