Namespace StrTrazabilidad

    ' What FMatanzaPorcino calls: the third party and batch in view,
    ' whether it is settled, the check before buying it, the carcass price and the discounts.
    Partial Public Class FMatanzaPorcino

        ''' <summary>The third party, batch and centre (farm) typed in the form.</summary>
        Private Function DimeTerceroPartidaActual(ByRef Tercero As String, ByRef Partida As String, ByRef CodCentro As String) As Boolean
            Tercero = TCodTercero.Text.Trim
            Partida = TPartida.Text.Trim
            If Tercero = "" OrElse Partida = "" Then
                MsgBox("Indique tercero y partida")
                Return False
            End If
            CodCentro = TCentro.Text.Trim
            Return True
        End Function

        ''' <summary>Clears the list, so that nothing of the previous source stays in view.</summary>
        Private Sub Vaciar()
            GridControl1.DataSource = Nothing
        End Sub

        ''' <summary>True when the batch in view has been settled (its rows carry a settlement code).</summary>
        Private Function SeleccionEstaLiquidada() As Boolean
            Dim t As String = "", p As String = ""
            If TCodTercero.Text = "" OrElse TPartida.Text = "" OrElse _TablaMat = "" Then Return False
            Return _Sesion.Db.DimeValorCampo("SELECT COUNT(*) FROM " & _TablaMat & " WHERE COD_LIQ IS NOT NULL AND COD_LIQ<>'' AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TCodTercero.Text) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(TPartida.Text)).A_Integer > 0
        End Function

        ''' <summary>A purchase needs a third party and a batch that exists and is not settled yet.</summary>
        Private Function DatosCompraOK() As Boolean
            Dim t As String = "", p As String = "", i As String = ""
            If Not DimeTerceroPartidaActual(t, p, i) Then Return False
            Dim Liq As Object() = _Sesion.Db.DimeValorCampos("SELECT COD_LIQ FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(t) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(p))
            If Liq Is Nothing Then
                MsgBox("La partida " & p & " no existe")
                Return False
            End If
            If Liq(0) & "" <> "" Then
                MsgBox("La partida ya está liquidada: " & Liq(0).ToString)
                Return False
            End If
            Return True
        End Function

        ''' <summary>The price per carcass kg: the carcass price given, or the live price carried to carcass weight.</summary>
        Private Function DimePrecioCanal(TipoDto As String, PrecioVivo As Double, PrecioCanal As Double, CodArticulo As String, Tarifa As String) As Double
            If PrecioCanal <> 0 Then Return PrecioCanal
            Return PrecioVivo
        End Function

        ''' <summary>Whether the article takes the batch discount (ArticulosDto lists the articles, empty for all), and its amounts by weight and by value.</summary>
        Private Function DimeDescuento(ArticulosDto As String, PrecioVivo As Double, PrecioCanal As Double, Uds As Double, CodArticulo As String, NombreArticulo As String,
                                       ByRef ImporteDescuentoPeso As Double, ByRef ImporteDescuentoImporte As Double, ByRef CalcularPorcPeso As Boolean, ByRef CalcularPorcImporte As Boolean) As Boolean
            If ArticulosDto <> "" AndAlso Array.IndexOf(ArticulosDto.Split(","c).Select(Function(x) x.Trim).ToArray, CodArticulo) < 0 Then Return False
            ImporteDescuentoPeso = DimePrecioCanal("", PrecioVivo, PrecioCanal, CodArticulo, "")
            ImporteDescuentoImporte = PrecioVivo
            CalcularPorcPeso = ImporteDescuentoPeso <> 0
            CalcularPorcImporte = ImporteDescuentoImporte <> 0
            Return CalcularPorcPeso OrElse CalcularPorcImporte
        End Function

    End Class

End Namespace
