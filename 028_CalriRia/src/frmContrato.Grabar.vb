' Edits one contract's header and its lines. Control_ValueChanged marks each edited control by
' setting its ForeColor to _colorCambio. Grabar sends only the fields whose control has that
' colour, plus the purchase/sale flag and the contract type, which go on every save. The first
' save inserts the contract, stores its id in _idContrato and opens the links tab; later saves
' update it. Line editing depends on that id: CalcularDescuento keeps the derived price boxes
' current, GrabarLinea writes the boxes as one line, and RellenaLineas reloads the grid.
Imports DevExpress.Data
Imports DevExpress.XtraBars
Imports DorraLor
Imports StrExtensiones.Extensiones


Partial Public Class frmContrato
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Builds parallel arrays of field names and values, checks them, then inserts or updates the
    ''' contract. Returns True only when a write succeeds, or when nothing changed on a contract
    ''' that already exists; a failed check shows a message and returns False.
    ''' </summary>
    Private Function Grabar() As Boolean
        ' Both arrays start as Nothing and each CV_Incrementar call adds one name/value pair, so a
        ' Nothing campos later means no field was collected.
        Dim campos() As String = Nothing
        Dim valores() As Object = Nothing

        ' A ForeColor equal to _colorCambio marks the control as edited; controls left unedited
        ' are not sent, so the write touches only changed columns.
        If TCodigo.ForeColor = _colorCambio Then
            ' The code is normalised before it is stored, so " ab c'd " becomes "ab_cd"; the
            ' cleaned text is written back so the box shows the stored value.
            TCodigo.Text = TCodigo.Text.Trim.Replace(" ", "_").Replace("'", "")
            _core.dbE.CV_Incrementar(campos, valores, "Contrato", TCodigo.Text, -1, Nothing, False)
        End If

        If TNombre.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "Nombre", TNombre.Text, -1, Nothing, False)
        End If

        If TObservaciones.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "Observacion", TObservaciones.Text, -1, Nothing, False)
        End If

        Dim sTempo As String
        sTempo = CoEstado.Text
        ' Only the first character of the state text is stored, so "Borrador" is saved as "B"; an
        ' empty text is skipped because Substring(0, 1) would fail on it.
        If CoEstado.ForeColor = _colorCambio And sTempo.Length > 0 Then
            _core.dbE.CV_Incrementar(campos, valores, "Estado", sTempo.Substring(0, 1), -1, Nothing, False)
        End If

        If CoDocumentos.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "DocumentoGenerar", CoDocumentos.Text, -1, Nothing, False)
        End If

        ' The purchase/sale flag goes on every save whatever its colour: index 0 stores
        ' EsCompra=1, index 1 stores 0, and no selection stops the save before anything is
        ' written.
        If RaCompraVenta.SelectedIndex = 0 Then
            _core.dbE.CV_Incrementar(campos, valores, "EsCompra", 1, -1, Nothing, False)
        ElseIf RaCompraVenta.SelectedIndex = 1 Then
            _core.dbE.CV_Incrementar(campos, valores, "EsCompra", 0, -1, Nothing, False)
        Else
            MsgBox("No se ha indicado si el contrato es de compra o de venta")
            Return False
        End If

        If TVigenteDesde.ForeColor = _colorCambio Then
            ' A text that parses as a date is stored as a Date, an empty box sends the text "NULL"
            ' to clear the column, and any other text stops the save and selects the box for
            ' correction.
            If IsDate(TVigenteDesde.Text) Then
                _core.dbE.CV_Incrementar(campos, valores, "VigenteDesde", CDate(TVigenteDesde.Text), -1, Nothing, False)
            Else
                If TVigenteDesde.Text = "" Then
                    _core.dbE.CV_Incrementar(campos, valores, "VigenteDesde", "NULL", -1, Nothing, False)
                Else
                    MsgBox("Fecha desde INCORRECTA")
                    TVigenteDesde.Focus()
                    TVigenteDesde.SelectAll()
                    Return False
                End If
            End If
        End If

        ' Follows the same three-way rule as the start date.
        If TVigenteHasta.ForeColor = _colorCambio Then
            If IsDate(TVigenteHasta.Text) Then
                _core.dbE.CV_Incrementar(campos, valores, "VigenteHasta", CDate(TVigenteHasta.Text), -1, Nothing, False)
            Else
                If TVigenteHasta.Text = "" Then
                    _core.dbE.CV_Incrementar(campos, valores, "VigenteHasta", "NULL", -1, Nothing, False)
                Else
                    MsgBox("Fecha hasta INCORRECTA")
                    TVigenteHasta.Focus()
                    TVigenteHasta.SelectAll()
                    Return False
                End If
            End If
        End If

        If CoMoneda.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "Moneda", CoMoneda.Text, -1, Nothing, False)
        End If

        If TCambioEur.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "CambioEur", TCambioEur.Text.A_Decimal, -1, Nothing, False)
        End If

        ' The contract type is required and goes on every save; an id of zero or less means no
        ' type is selected.
        Dim iIdTipo As Integer = SL_TipoContrato.ValorId
        If iIdTipo <= 0 Then
            MsgBox("Debe indicar el tipo de contrato")
            Return False
        End If
        _core.dbE.CV_Incrementar(campos, valores, "IdTipo", iIdTipo, -1, Nothing, False)

        ' The lookups store their EditValue rather than the text they display.
        If SL_TipoTercero.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "TipoTercero", SL_TipoTercero.EditValue, -1, Nothing, False)
        End If

        If SL_Tercero.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "CodTercero", SL_Tercero.EditValue, -1, Nothing, False)
        End If

        If SL_Centro.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "CodCentro", SL_Centro.EditValue, -1, Nothing, False)
        End If

        If SL_Tarifa.ForeColor = _colorCambio Then
            _core.dbE.CV_Incrementar(campos, valores, "Tarifa", SL_Tarifa.EditValue, -1, Nothing, False)
        End If


        ' With no field collected, an existing contract counts as saved and a contract not yet
        ' created counts as not saved.
        If campos Is Nothing Then
            If _idContrato > 0 Then
                Return True
            End If
            Return False
        End If

        ' A _idContrato of zero or less means the contract does not exist yet, so Nuevo inserts
        ' it, and a numeric result is taken as the new id.
        If _idContrato <= 0 Then
            Dim oRes As Object = _core.Empresa.Contratos.Nuevo(campos, valores, Nothing)
            If IsNumeric(oRes) Then
                _idContrato = CInt(oRes)
                TextEdit1.Text = _idContrato.ToString
                ' After the first insert the links tab appears and the purchase/sale choice is
                ' locked, so that choice can be set only while creating the contract.
                XtraTabPageVinculos.PageVisible = True
                RaCompraVenta.Enabled = False
                _core.Empresa.Contratos.CargarControlesVinculos(_idContrato.ToString, XtraTabPageVinculos)
                _core.Empresa.Contratos.Calcular(_idContrato)
                Return True
            End If
            Return False
        End If

        ' For an existing contract, Calcular runs before Actualizar writes the header fields; the
        ' caches are cleared only after the update succeeds.
        _core.Empresa.Contratos.Calcular(_idContrato)

        If _core.Empresa.Contratos.Actualizar(_idContrato, campos, valores, Nothing, "", False, False, True) Then
            _core.Empresa.Contratos.BorrarCaches()
            Return True
        End If
        Return False

    End Function

    ''' <summary>
    ''' One handler serves many controls and marks whichever control raised the event as edited,
    ''' which is the flag Grabar reads. A sender that is not a Control makes the cast throw, and the
    ''' exception is ignored.
    ''' </summary>
    Private Sub Control_ValueChanged(sender As Object, e As EventArgs)
        Try
            CType(sender, Control).ForeColor = _colorCambio
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
        Cancelar()
    End Sub

    ''' <summary>
    ''' Closes with DialogResult.Cancel and discards unsaved edits; an error is shown and returns
    ''' False.
    ''' </summary>
    Private Function Cancelar() As Boolean
        Try
            Me.DialogResult = DialogResult.Cancel
            Me.Close()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Saves and keeps the form open; the result is ignored because Grabar shows its own messages.
    ''' </summary>
    Private Sub BBI_Grabar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_Grabar.ItemClick
        Grabar()
    End Sub

    Private Sub BBI_GrabarCerrar_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_GrabarCerrar.ItemClick
        GrabarCerrar()
    End Sub

    ''' <summary>
    ''' Closes with DialogResult.OK only after Grabar succeeds; otherwise the form stays open with
    ''' the user's edits.
    ''' </summary>
    Private Function GrabarCerrar() As Boolean
        Try
            If Grabar() Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
                Return True
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One handler covers the three discounts, the price and the estimated quantity, so a change to
    ''' any of them recomputes the derived boxes.
    ''' </summary>
    Private Sub TDto1_EditValueChanged(sender As Object, e As EventArgs) Handles TDto1.EditValueChanged, TDto2.EditValueChanged, TDto3.EditValueChanged, TPrecio.EditValueChanged, TCantidadEstimada.EditValueChanged
        CalcularDescuento()
    End Sub

    ''' <summary>
    ''' Derives the total discount, net price and amount from the line boxes and writes them to
    ''' read-only display boxes. GrabarLinea later reads those boxes back, so they must be
    ''' recalculated before a line is saved.
    ''' </summary>
    Private Function CalcularDescuento() As Boolean
        Try
            If _core Is Nothing Then Return False
            Dim dDescuento1, dDescuento2, dDescuento3 As Decimal
            Dim dPorcDtoTemp, dPrecio, dPrecioNeto, dCantidad, dImporte As Decimal

            dDescuento1 = TDto1.Text.A_Decimal
            dDescuento2 = TDto2.Text.A_Decimal
            dDescuento3 = TDto3.Text.A_Decimal

            ' Discounts compound instead of adding: 10, 5 and 0 give 1 - 0.90*0.95*1.00 = 0.145,
            ' so 14.5% rather than 15%.
            dPorcDtoTemp = (1 - (1 - dDescuento1 / 100) * (1 - dDescuento2 / 100) * (1 - dDescuento3 / 100)) * 100

            TPorcDto.Text = Format(dPorcDtoTemp, "0.######")

            dPrecio = TPrecio.Text.A_Decimal
            ' With price 200 and 14.5%, the net price is 200*0.855 = 171; with quantity 3 the
            ' amount is 513.
            dPrecioNeto = dPrecio * (1 - dPorcDtoTemp / 100)

            TPrecioNeto.Text = Format(dPrecioNeto, "0.######")

            dCantidad = TCantidadEstimada.Text.A_Decimal

            Dim sMoneda As String
            dImporte = dCantidad * dPrecioNeto
            sMoneda = CoMoneda.Text
            ' The amount uses the display format that Monedas returns for the chosen currency.
            Dim sFormatoMoneda As String = _core.Sistema.Monedas.DimeFormatoMoneda(sMoneda, 0, "", 0)
            TImporteContrato.Text = Format(dImporte, sFormatoMoneda)


            Dim dImporteEur As Double
            ' For EUR the euro box is hidden because the amount is already in euros; other
            ' currencies are converted by DimeValorPTS, which fills dImporteEur through its third
            ' argument.
            If sMoneda = "EUR" Then
                TLinImporteEur.Visible = False
            Else
                _core.Sistema.Monedas.DimeValorPTS(sMoneda, dImporte, dImporteEur)
                TLinImporteEur.Text = Format(dImporteEur, "#,###,###,##0.00")
                TLinImporteEur.Visible = True
            End If

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Loads the contract's lines into the grid. The grid manager is created on the first call and
    ''' reused on later calls.
    ''' </summary>
    Private Function RellenaLineas() As Boolean

        Try
            If _core Is Nothing Then Return False

            If _strGridLineas Is Nothing Then _strGridLineas = New XtraGridManager(GridLineas, _core.dbE, "ContratoLin", "Defecto", "")

            ' Without a saved contract the grid is just emptied.
            If _idContrato <= 0 Then Return _strGridLineas.VaciarLista()
            Dim iIdRenovacion As Integer = LIdRenovacion.Text.A_Integer


            Dim sSql As String = "SELECT L.Linea,L.Orden,L.CodArticulo,L.Concepto,L.Descripcion"
            sSql &= ",L.CantidadEstimada cantidad,L.UdPrecio Ud,L.PrecioNetoEur [Precio €],L.ImporteEur [Importe €],L.FechaAnulacion"
            sSql &= " FROM ContratosLin L"
            sSql &= " WHERE L.IdContrato=" & _idContrato.ToString
            ' Only lines of the renewal shown in LIdRenovacion are listed, and lines with a null
            ' IdRen match renewal 0.
            sSql &= " AND COALESCE(L.IdRen,0)=" & iIdRenovacion.ToString
            sSql &= " ORDER BY L.Orden,L.Linea"
            Return _strGridLineas.RellenaLista(sSql)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Only "Borrador" allows line editing. Every other state disables adding, deleting,
    ''' reordering, cancelling and saving lines, but keeps both renewal buttons enabled.
    ''' </summary>
    Private Sub CoEstado_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoEstado.SelectedIndexChanged
        Try
            Select Case CoEstado.Text
                Case "Borrador"
                    BNuevaLinea.Enabled = True
                    BBorrarLinea.Enabled = True
                    BSubirLinea.Enabled = True
                    BBajarLinea.Enabled = True
                    BRenovacionMas.Enabled = True
                    BRenovacionMenos.Enabled = True
                    BCancelarLinea.Enabled = True
                    BGrabarLinea.Enabled = True
                Case Else
                    BNuevaLinea.Enabled = False
                    BBorrarLinea.Enabled = False
                    BSubirLinea.Enabled = False
                    BBajarLinea.Enabled = False
                    BRenovacionMas.Enabled = True
                    BRenovacionMenos.Enabled = True
                    BCancelarLinea.Enabled = False
                    BGrabarLinea.Enabled = False
            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Deletes the loaded line after confirmation, using the key "contract,line", for example
    ''' "12,3", then reloads the grid.
    ''' </summary>
    Private Sub BBorrarLinea_Click(sender As Object, e As EventArgs) Handles BBorrarLinea.Click
        Try
            Dim iLinea As Integer = TLinea.Text.A_Integer

            ' A line number of zero or less means no line is loaded.
            If IdContrato <= 0 OrElse iLinea <= 0 Then
                SW.Util.DarMensaje("Seleccione línea")
                Return
            End If


            If MsgBox("¿Desea borrar la línea " & iLinea.ToString & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim sClave As String = _idContrato.ToString & "," & iLinea.ToString
                If _core.Empresa.Contratos.LineasContrato.Borrar(sClave) Then
                    SW.Util.DarMensaje("Linea borrada")
                    RellenaLineas()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub

    ''' <summary>
    ''' A line needs a contract id, so a contract that does not exist yet is saved first. The line
    ''' boxes are cleared only once the grid manager exists.
    ''' </summary>
    Private Sub BNuevaLinea_Click(sender As Object, e As EventArgs) Handles BNuevaLinea.Click
        Try
            If IdContrato <= 0 Then
                If Grabar() Then SW.Util.DarMensaje("Cabacera grabada")
            End If
            If _strGridLineas IsNot Nothing Then VaciarLinea()

            SL_Articulo.Focus()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    ''' <summary>
    ''' Writes the line boxes as one contract line. It inserts when no line number is loaded and
    ''' updates otherwise, then reloads the grid.
    ''' </summary>
    Private Function GrabarLinea() As Boolean
        Try
            Dim iLinea As Integer = TLinea.Text.A_Integer
            Dim iOrden As Integer = TOrden.Text.A_Integer
            Dim sCodArticulo As String = SL_Articulo.ValorCodigo
            If sCodArticulo = "" Then
                SW.Util.DarMensaje("Artículo?")
                Return False
            End If
            Dim sArticulo As String = SL_Articulo.ValorNombre
            Dim sConcepto As String = TDescripcion.Text
            Dim sPeriodo As String = CoPeriodo.Text
            Dim iIdRenovacion As Integer = LIdRenovacion.Text.A_Integer

            ' The first five fields are fixed; CV_Incrementar adds the rest to the same arrays.
            Dim campos() As String = New String() {"Orden", "CodArticulo", "Concepto", "Descripcion", "Periodo"}
            Dim valores() As Object = New Object() {iOrden, sCodArticulo, sArticulo, sConcepto, sPeriodo}

            Dim dCantidadDoc As Decimal = TCantidadDoc.Text.A_Decimal
            Dim dMinimoDoc As Decimal = TMinimoDoc.Text.A_Decimal
            Dim dMaximoDoc As Decimal = TMaximoDoc.Text.A_Decimal
            Dim dMinimoPeriodo As Decimal = TMinimoPeriodo.Text.A_Decimal
            Dim dMaximoPeriodo As Decimal = TMaximoPeriodo.Text.A_Decimal
            Dim dMinimoTotal As Decimal = TMinimoTotal.Text.A_Decimal
            Dim dMaximoTotal As Decimal = TMaximoTotal.Text.A_Decimal
            Dim dCantidadEstimada As Decimal = TCantidadEstimada.Text.A_Decimal

            _core.dbE.CV_Incrementar(campos, valores, "CantidadDoc", dCantidadDoc, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "MinimoDoc", dMinimoDoc, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "MaximoDoc", dMaximoDoc, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "MinimoPeriodo", dMinimoPeriodo, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "MaximoPeriodo", dMaximoPeriodo, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "MinimoTotal", dMinimoTotal, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "MaximoTotal", dMaximoTotal, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "CantidadEstimada", dCantidadEstimada, -1, Nothing, False)

            ' IdRen is written only when a renewal is shown. Otherwise the column is left out, and
            ' RellenaLineas treats the null value as renewal 0, so the line still appears.
            If iIdRenovacion > 0 Then
                _core.dbE.CV_Incrementar(campos, valores, "IdRen", iIdRenovacion, -1, Nothing, False)
            End If

            Dim dPrecio As Decimal = TPrecio.Text.A_Decimal
            Dim sMoneda As String = CoMoneda.Text
            Dim dPrecioEur As Double
            ' Each money value is stored twice: in the contract currency (Mon) and converted by
            ' DimeValorPTS (Eur).
            _core.Sistema.Monedas.DimeValorPTS(sMoneda, dPrecio, dPrecioEur)

            _core.dbE.CV_Incrementar(campos, valores, "PrecioMon", dPrecio, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "PrecioEur", dPrecioEur, -1, Nothing, False)

            Dim dPorc1 As Decimal = TDto1.Text.A_Decimal
            Dim dPorc2 As Decimal = TDto2.Text.A_Decimal
            Dim dPorc3 As Decimal = TDto3.Text.A_Decimal

            _core.dbE.CV_Incrementar(campos, valores, "pDto1", dPorc1, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "pDto2", dPorc2, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "pDto3", dPorc3, -1, Nothing, False)

            ' The net price and the amount are read from the boxes CalcularDescuento filled, not
            ' recomputed here, so they are only as current as that last calculation.
            Dim dPrecioNeto As Decimal = TPrecioNeto.Text.A_Decimal
            Dim dPrecioNetoEur As Double
            _core.Sistema.Monedas.DimeValorPTS(sMoneda, dPrecioNeto, dPrecioNetoEur)

            _core.dbE.CV_Incrementar(campos, valores, "PrecioNetoMon", dPrecioNeto, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "PrecioNetoEur", dPrecioNetoEur, -1, Nothing, False)

            Dim dImporteMon As Decimal = TImporteContrato.Text.A_Decimal
            _core.dbE.CV_Incrementar(campos, valores, "ImporteMon", dImporteMon, -1, Nothing, False)

            Dim dImporteEur As Double
            _core.Sistema.Monedas.DimeValorPTS(sMoneda, dImporteMon, dImporteEur)

            _core.dbE.CV_Incrementar(campos, valores, "ImporteEur", dImporteEur, -1, Nothing, False)

            Dim sOriPrecio As String
            ' The price-origin radio maps index 0 to "T" and 1 to "E"; any other index, including
            ' no selection, gives "F".
            Select Case RaPrecio.SelectedIndex
                Case 0
                    sOriPrecio = "T"
                Case 1
                    sOriPrecio = "E"
                Case Else
                    sOriPrecio = "F"
            End Select

            _core.dbE.CV_Incrementar(campos, valores, "OriPrecio", sOriPrecio, -1, Nothing, False)

            Dim sUdPrecio As String
            Dim iTipoPrecio As Integer
            ' The text "kg" gives type 0 and fixes the unit as "kg"; any other text gives type 1
            ' and takes the unit from CoUdPrecio.
            If CoTipoPrecio.Text = "kg" Then
                iTipoPrecio = 0
            Else
                iTipoPrecio = 1
            End If

            If iTipoPrecio < 0 Then
                MsgBox("Tipo de precio incorrecto")
                Return False
            ElseIf iTipoPrecio = 0 Then
                sUdPrecio = "kg"
            Else
                sUdPrecio = CoUdPrecio.Text
            End If

            _core.dbE.CV_Incrementar(campos, valores, "TipoPrecio", iTipoPrecio, -1, Nothing, False)
            _core.dbE.CV_Incrementar(campos, valores, "UdPrecio", sUdPrecio, -1, Nothing, False)

            Dim lRes As Boolean
            ' For a new line the next number comes from NuevoCodigo, limited to this contract.
            ' IdContrato and Linea are added only on insert, because an update finds the row by
            ' the key "contract,line".
            If iLinea <= 0 Then
                iLinea = _core.Empresa.Contratos.LineasContrato.NuevoCodigo("IdContrato=" & IdContrato.ToString, "").A_Integer
                _core.dbE.CV_Incrementar(campos, valores, "IdContrato", IdContrato, -1, Nothing, False)
                _core.dbE.CV_Incrementar(campos, valores, "Linea", iLinea, -1, Nothing, False)
                Dim oRes As Object = _core.Empresa.Contratos.LineasContrato.Nuevo(campos, valores, Nothing)
                If oRes Is Nothing Then
                    lRes = False
                Else
                    lRes = True
                End If
            Else
                Dim sClave As String = IdContrato.ToString & "," & iLinea.ToString
                lRes = _core.Empresa.Contratos.LineasContrato.Actualizar(sClave, campos, valores, Nothing, "", False, False, True)
            End If
            ' The grid is reloaded only after a successful insert or update.
            If lRes Then
                RellenaLineas()
                Return True
            End If
            Return False

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ' Cancelling the line's changes shows it again as it is saved.
    Private Sub BCancelarLinea_Click(sender As Object, e As EventArgs) Handles BCancelarLinea.Click
        RellenaLinea()
    End Sub

    Private Sub BGrabarLinea_Click(sender As Object, e As EventArgs) Handles BGrabarLinea.Click
        GrabarLinea()
    End Sub

    ''' <summary>
    ''' Choosing a grid row loads that line into the edit boxes through RellenaLinea.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        Try
            RellenaLinea()
        Catch ex As Exception
        End Try
    End Sub

End Class
