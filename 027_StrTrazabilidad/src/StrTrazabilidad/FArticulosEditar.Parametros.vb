Namespace StrTrazabilidad

    ' What FArticulosEditar reads: the article settings it reads once
    ' for every later opening, and the handler that shows the purchase VAT type chosen.
    Partial Public Class FArticulosEditar

        Private Shared ParametrosArticulosCargados As Boolean
        Private Shared AlbVSoloArticVentas As Boolean
        Private Shared UsarDiaConsumoPref As Boolean
        Private Shared DepositoActivar As Boolean
        Private Shared ArticulosFotosRuta As String = ""
        Private Shared ArticulosFotosExt As String = ""

        Private Sub SL_TipoIvaCompras_EditValueChanged(sender As Object, e As EventArgs) Handles SL_TipoIvaCompras.EditValueChanged
            Dim Cod As String = SL_TipoIvaCompras.EditValue & ""
            LTipoIva.Text = If(Cod = "", "", _ST.Core.Sistema.TiposIva.DimeNombre(Cod))
        End Sub

    End Class

End Namespace
