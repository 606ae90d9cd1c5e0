' Keeps the price and amount fields of FrmEditarID in step as the user edits. Each price handler
' (purchase, sale, MP) multiplies the quantity from DimeCantidadParaImporte by the typed price and
' writes the result formatted with _core.FormatoEur. It shows the amount controls only when the
' price is non-zero. Other handlers switch price tooltips between per-kilo and per-unit, show the
' group box for the chosen origin, fill article names from their codes, and close the form from a
' button or F11. Errors inside the edit handlers are swallowed, so a failed conversion or lookup
' never interrupts typing.
Imports StrExtensiones

Partial Public Class FrmEditarID
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub TPrecioCompra_EditValueChanged(sender As Object, e As EventArgs) Handles TPrecioCompra.EditValueChanged
        Try
            Dim fPrecio As Decimal

            fPrecio = TPrecioCompra.Text.A_Decimal
            If fPrecio = 0 Then
                LImporteCompra.Visible = False
                TImporteCompra.Visible = False
            Else
                Dim fImporte As Decimal
                ' The quantity is read fresh on each price change. For example, a quantity of 12.5
                ' and a price of 2 give 25, shown with the euro format.
                fImporte = DimeCantidadParaImporte() * fPrecio
                TImporteCompra.Text = Format(fImporte, _core.FormatoEur)
                LImporteCompra.Visible = True
                TImporteCompra.Visible = True
            End If


        Catch ex As Exception
        End Try
    End Sub

    Private Sub TTipoPrecio_EditValueChanged(sender As Object, e As EventArgs) Handles TTipoPrecio.EditValueChanged
        Try
            Dim nTipo As Integer
            ' Type 0 means prices per kilo; every other value is treated as per unit.
            nTipo = TTipoPrecio.Text.A_Integer
            If nTipo = 0 Then
                TPrecioCompra.ToolTip = "€/kg"
                TPrecioVenta.ToolTip = "€/kg"
            Else
                TPrecioCompra.ToolTip = "€/ud"
                TPrecioVenta.ToolTip = "€/ud"
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TPrecioVenta_EditValueChanged(sender As Object, e As EventArgs) Handles TPrecioVenta.EditValueChanged
        Try
            Dim fPrecio As Decimal

            fPrecio = TPrecioVenta.Text.A_Decimal
            ' A zero sale price hides the sale amount together with all the PT controls, because
            ' the PT amount depends on the sale amount.
            If fPrecio = 0 Then
                LImporteVenta.Visible = False
                TimporteVenta.Visible = False
                TPrecioPT.Visible = False
                TImportePT.Visible = False
                LImportePT.Visible = False
            Else
                Dim fImporte As Decimal
                fImporte = DimeCantidadParaImporte() * fPrecio
                TimporteVenta.Text = Format(fImporte, _core.FormatoEur)
                ' The PT amount copies the sale amount's formatted text rather than being computed
                ' separately, so both always show the same figure.
                TImportePT.Text = TimporteVenta.Text
                LImporteVenta.Visible = True
                TimporteVenta.Visible = True
                TPrecioPT.Visible = True
                TImportePT.Visible = True
                LImportePT.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TOrigen_EditValueChanged(sender As Object, e As EventArgs) Handles TOrigen.EditValueChanged
        Try
            ' Both groups are hidden first, so an origin that matches neither text exactly leaves
            ' neither group visible.
            GrRecepcion.Visible = False
            GrProduccion.Visible = False
            Select Case TOrigen.Text
                Case "Recepcion"
                    GrRecepcion.Visible = True
                Case "Transformacion"
                    GrProduccion.Visible = True

            End Select

        Catch ex As Exception
        End Try

    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Cerrar()
    End Sub

    ''' <summary>
    ''' Returns False only when Close throws, after reporting the error through
    ''' SW.Util.MostrarError; the callers in this class ignore the result.
    ''' </summary>
    Private Function Cerrar() As Boolean
        Try

            Me.Close()
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Sub FrmEditarID_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F11 is the keyboard shortcut for closing; all other keys are ignored here.
            Select Case e.KeyCode
                Case Keys.F11
                    Cerrar()
            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TArticuloPalet_EditValueChanged(sender As Object, e As EventArgs) Handles TArticuloPalet.EditValueChanged
        Try
            ' The name is looked up again on every change of the code; if the lookup throws, the
            ' name field keeps its previous text.
            TNombreArticuloPalet.Text = _core.Empresa.Articulos.DimeNombre(TArticuloPalet.Text)

        Catch ex As Exception
        End Try


    End Sub

    Private Sub TArticuloCaja_EditValueChanged(sender As Object, e As EventArgs) Handles TArticuloCaja.EditValueChanged
        Try
            ' Same code-to-name lookup as for the pallet article, applied to the box article.
            TNombreArticuloCaja.Text = _core.Empresa.Articulos.DimeNombre(TArticuloCaja.Text)

        Catch ex As Exception
        End Try

    End Sub

    Private Sub TPrecioMP_EditValueChanged(sender As Object, e As EventArgs) Handles TPrecioMP.EditValueChanged
        Try
            Dim fPrecio As Decimal

            fPrecio = TPrecioMP.Text.A_Decimal
            If fPrecio = 0 Then
                LImporteMP.Visible = False
                TImporteMP.Visible = False
                TPrecioMP.Visible = False
            Else
                Dim fImporte As Decimal
                ' Same quantity-times-price rule as the purchase and sale amounts.
                fImporte = DimeCantidadParaImporte() * fPrecio
                TImporteMP.Text = Format(fImporte, _core.FormatoEur)
                LImporteMP.Visible = True
                TImporteMP.Visible = True
            End If


        Catch ex As Exception
        End Try
    End Sub
End Class
