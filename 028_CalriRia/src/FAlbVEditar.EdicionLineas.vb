' Drives line editing in the document grid StrGrLineas. When an article code is typed,
' ColocaArticulo fills the row's concept, price type, VAT type and rates, tariff price and the
' customer's line discounts; when the code does not resolve, MostrarComboArticulos and
' MostrarDesplegable search by the typed text and retry. CellEndEdit dispatches on the edited
' column, so state, quantity, price and VAT edits recompute dependent cells through ColocaTarifa,
' ColocaIvaLinea and ColocaImporteLinea. Row deletion and the expedition screens first save the
' document with Grabar, then reload the grid with Rellenar. The remaining handlers print, pick
' dates, toggle the detail panel and combine the four header discounts into one compound
' percentage.
Partial Public Class FAlbVEditar
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills a row from the article code in its cell. Returns True only when the lookup yields a
    ''' non-empty concept and the article is not blocked. An empty code, a blocked article or an
    ''' exception returns False, and CellEndEdit answers False by opening the article search.
    ''' </summary>
    Private Function ColocaArticulo(ByVal Fila As Integer) As Boolean
        Dim TipoPrecio As Integer
        Dim TipoIva As String
        Dim Fecha As Date
        Dim Desc1 As Double, Desc2 As Double, Desc3 As Double, Desc4 As Double

        Try


            If StrGrLineas.DataGr.Item(_ColCodArticulo, Fila).Value Is Nothing Then Return False

            Dim CodArticulo As String
            CodArticulo = StrGrLineas.DataGr.Item(_ColCodArticulo, Fila).Value.ToString()
            If CodArticulo = "" Then Return False

            Dim Concepto As String

            ' TipoPrecio and Fecha start at their default values and are read after this call as
            ' its outputs. The concept that comes back decides the final result: an empty concept
            ' means the article was not found.
            Concepto = _core.Empresa.Articulos.DimeNombreArti(CodArticulo, TTercero.Text, TCentro.Text, TipoPrecio, "", "", "", 0, Fecha, 0, "", "", "", "")
            TipoIva = _core.Empresa.Articulos.DimeTipoIva(False, CodArticulo)
            StrGrLineas.DataGr.Item(_ColConcepto, Fila).Value = Concepto
            '04-2011 Se cambia el signo del TipoPrecio para poder hacer el control de que no puedan crear albaranes EAN desde el helado
            TipoPrecio = Math.Abs(TipoPrecio)
            StrGrLineas.DataGr.Item(_ColTipoPrecio, Fila).Value = TipoPrecio
            ' The price is reset before ColocaTarifa runs because ColocaTarifa writes only a
            ' non-zero tariff price. Without this reset, the previous article's price would stay
            ' on the row.
            StrGrLineas.DataGr.Item(_ColPrecio, Fila).Value = 0
            ' Price type 1 gives the units column TTercero's font and the kilos column TCentro's
            ' font; any other type swaps them.
            If TipoPrecio = 1 Then
                StrGrLineas.DataGr.Item(_ColUdAlbaran, Fila).Style.Font = TTercero.Font
                StrGrLineas.DataGr.Item(_ColKgAlbaran, Fila).Style.Font = TCentro.Font
            Else
                StrGrLineas.DataGr.Item(_ColUdAlbaran, Fila).Style.Font = TCentro.Font
                StrGrLineas.DataGr.Item(_ColKgAlbaran, Fila).Style.Font = TTercero.Font
            End If
            StrGrLineas.DataGr.Item(_ColTipIva, Fila).Value = TipoIva
            ' Must run after the VAT type cell is written on the line above, because
            ' ColocaIvaLinea reads that cell.
            ColocaIvaLinea(Fila)

            ' The default Date value (year 1) is earlier than the OLE zero date, so an article
            ' with no blocking date passes this test. For a blocked article, only the code cell is
            ' cleared; the concept, price type and VAT cells already written stay on the row.
            If Fecha > Date.FromOADate(0) Then
                MsgBox("El artículo " & CodArticulo & "-" & Concepto & "  esta bloqueado: " & Format(Fecha, "d"))
                StrGrLineas.DataGr.Item(_ColCodArticulo, Fila).Value = ""
                Return False
            End If
            'Si se coge tarifa
            ColocaTarifa(Fila)
            'Descuentos de tercero para cada artículo
            If Concepto <> "" Then
                ' Five discounts are set: the function's return value goes to the first discount
                ' column, and its four outputs Desc1 to Desc4 shift one column right into
                ' _ColDesc2 to _ColDesc5.
                StrGrLineas.DataGr.Item(_ColDesc1, Fila).Value = _core.Empresa.Terceros.DimeDescuentoLinea(TTercero.Text, TCentro.Text, LTipoTercero.Text, CodArticulo, Desc1, Desc2, Desc3, Desc4)
                StrGrLineas.DataGr.Item(_ColDesc2, Fila).Value = Desc1
                StrGrLineas.DataGr.Item(_ColDesc3, Fila).Value = Desc2
                StrGrLineas.DataGr.Item(_ColDesc4, Fila).Value = Desc3
                StrGrLineas.DataGr.Item(_ColDesc5, Fila).Value = Desc4
            End If

            If Concepto <> "" Then Return True
            Return False

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resolves the VAT and surcharge percentages for the row's VAT type. The date used is the
    ''' document date in TFecha_1, or now when that text is not a valid date. The sales operation
    ''' type comes from the selection in CoTipoOperacionVenta. A row with no VAT type returns True
    ''' and its rates are left unchanged.
    ''' </summary>
    Private Function ColocaIvaLinea(ByVal Fila As Integer) As Boolean
        Try
            If StrGrLineas.StrGr.Item(_ColTipIva, Fila).Value Is Nothing Then Return True
            Dim tIva As String
            Dim PorcIva As Double
            Dim PorcRE As Double

            tIva = StrGrLineas.StrGr.Item(_ColTipIva, Fila).Value.ToString
            Dim TIvaOri As String = tIva
            Dim Fecha As Date
            If IsDate(TFecha_1.Text) Then
                Fecha = CDate(TFecha_1.Text)
            Else
                Fecha = Now
            End If
            _core.Sistema.TiposOperacion.DimeTipos(Fecha, _core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacionVenta, False),
                                                   tIva, PorcIva, PorcRE)
            ' DimeTipos may replace the VAT type, so the cell is rewritten only when the returned
            ' type differs from the original one.
            If tIva <> TIvaOri Then StrGrLineas.DataGr.Item(_ColTipIva, Fila).Value = tIva
            StrGrLineas.DataGr.Item(_ColPorcIva, Fila).Value = PorcIva
            StrGrLineas.DataGr.Item(_ColPorcRe, Fila).Value = PorcRE
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up the price for the row in the tariff named in TTarifa. The lookup uses the ordered
    ''' units and kilos, the line state, the selected currency and the date rule that
    ''' DimeFechaCalculo derives from both header dates. With no tariff it only shows a message, but
    ''' it still recomputes the line amount.
    ''' </summary>
    Private Function ColocaTarifa(fila As Integer) As Boolean
        Dim PrecioTarifa As Double
        Try
            Dim CodTarifa As String
            CodTarifa = TTarifa.Text
            If CodTarifa <> "" Then
                Dim CodArti As String
                Dim Kg As Double
                Dim Ud As Double
                Dim Estado As String

                ' The code cell must hold a value here; a null value throws, and the catch shows
                ' the error and returns False.
                CodArti = StrGrLineas.DataGr.Item(_ColCodArticulo, fila).Value.ToString
                Kg = TextoCelda(_ColKgPedido, fila).A_Double
                Ud = TextoCelda(_ColUdPedido, fila).A_Double

                Estado = TextoCelda(_ColEstado, fila)
                Dim sTipoFecha As String
                sTipoFecha = _core.Empresa.Tarifas.DimeFechaCalculo(False, TFecha_1.Text, TFecha_0.Text)
                PrecioTarifa = _core.Empresa.Tarifas.DimePrecio(False, CodTarifa, CodArti, Ud, Kg, SW.Form.Control.Combo.CodigoSeleccionado(CoDivisa), sTipoFecha, False, Estado, "", False, Nothing, 0)
                ' A zero tariff price leaves the price cell as it was, which ColocaArticulo has
                ' already set to 0.
                If PrecioTarifa <> 0 Then
                    StrGrLineas.DataGr.Item(_ColPrecio, fila).Value = Format(PrecioTarifa, "")
                End If
            Else
                SW.Util.DarMensaje("No hay tarifa!")
            End If

            'Coloca el Importe y los Descuentos de linea
            If StrGrLineas.DataGr.Texto(_ColPrecio, fila) = "" Then
            End If

            ' Runs whether or not a price was found, so an edit to the state column also refreshes
            ' the amount.
            ColocaImporteLinea(fila)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns "" both for a null cell and on error, so callers treat an unset cell and an empty
    ''' one alike.
    ''' </summary>
    Private Function TextoCelda(Columna As Integer, Fila As Integer) As String
        Try
            If StrGrLineas.DataGr.Item(Columna, Fila).Value Is Nothing Then Return ""
            Return StrGrLineas.DataGr.Item(Columna, Fila).Value.ToString()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Searches the customer's articles by the typed code or name and loads the matches into
    ''' CoCodigo. With exactly one match, it takes the code from the item text and applies the
    ''' article, returning True on success. With several matches, it opens the selection screen.
    ''' With no matches, or when the single match fails, it returns False.
    ''' </summary>
    Private Function MostrarComboArticulos(ByVal Fila As Integer) As Boolean
        Try
            If StrGrLineas.DataGr.Item(_ColCodArticulo, Fila).Value Is Nothing Then
                TSL_Info.Text = "Indique antes el código o nombre del artículo"
                Return False
            End If
            Dim CodigoIntro As String = TextoCelda(_ColCodArticulo, Fila)
            If CodigoIntro <> "" Or CodigoIntro = "" Then
                'ojo, el tag es mejor esta en el grid
                Dim Loc As Point = StrGrLineas.DataGr.__DimeCoordenadasFinalCeldaActiva(Nothing, True, "")
                ' CoCodigo.Tag keeps the row index the list was opened for.
                CoCodigo.Tag = Fila

                ' Places the combo at the end of the active cell. The position is shifted left by
                ' the grid's Left, by 8 pixels and by the width of column 3; the combo's top is
                ' aligned with BFiltrar.
                CoCodigo.Left = Loc.X - StrGrLineas.DataGr.Left - 8 - StrGrLineas.DataGr.Columns(3).Width
                CoCodigo.Top = BFiltrar.Top + StrGrLineas.DataGr.Top
                BFiltrar.Visible = False
                Dim sSql As String

                sSql = _core.Empresa.Articulos.DimeSqlListaArticulos(TTercero.Text, CodigoIntro, "A.COD_ARTICULO,A.NOMBRE", "A.COD_ARTICULO,A.NOMBRE", False, True, "", False, "A.NOMBRE", False, "", "")
                _core.dbE.Combo_Rellenar(sSql, CoCodigo, 15, False)

                If CoCodigo.Items.Count = 1 Then
                    Dim Texto As String = CoCodigo.Items(0).ToString
                    Dim CodArti As String = Texto.VCad("")
                    If CodArti <> "" Then
                        StrGrLineas.DataGr.Item(_ColCodArticulo, Fila).Value = CodArti
                        If ColocaArticulo(Fila) = True Then
                            Try
                            Catch
                            End Try
                            Return True
                        End If
                    End If
                End If
                If CoCodigo.Items.Count > 1 Then
                    Return MostrarDesplegable(Fila)
                End If
            Else
                TSL_Info.Text = "Indique antes el código o nombre del artículo"
                Return False
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens the selection screen over the same article query, pre-filtered by the typed text. The
    ''' chosen code is written to the cell and applied. On success, focus moves to the description
    ''' column. An empty selection returns False and leaves the typed text in place.
    ''' </summary>
    Private Function MostrarDesplegable(ByVal Fila As Integer) As Boolean
        Try
            'Cuando hay varias, pero no se ha pulsado CR hay que mostrar el desplegable
            Dim CodigoIntro As String
            CodigoIntro = TextoCelda(_ColCodArticulo, Fila)
            Dim sSql As String
            sSql = _core.Empresa.Articulos.DimeSqlListaArticulos(TTercero.Text, CodigoIntro, "A.COD_ARTICULO,A.NOMBRE", "A.COD_ARTICULO,A.NOMBRE", False, True, "", False, "A.NOMBRE", False, "", "")
            Dim Texto As String
            Texto = _core.dbE.WPantalla_Seleccion(sSql, "Seleccione artículo", "A.COD_ARTICULO,A.NOMBRE", CodigoIntro, False, 1, "~", ";", 0, 0, 2000, False)
            If Texto <> "" Then
                StrGrLineas.DataGr.Item(_ColCodArticulo, Fila).Value = Texto
                If ColocaArticulo(Fila) = True Then
                    StrGrLineas.DataGr.CurrentCell = StrGrLineas.DataGr.Item(_ColDescripcion, Fila)
                    Return True
                End If
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub DataGrLineas_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLineas.CellEndEdit
        Dim Columna As Integer
        Try

            Columna = e.ColumnIndex
            If Columna = _ColCodArticulo Then
                ' On failure, the grid redraws the code cell before the search opens, so the
                ' displayed value matches any change ColocaArticulo made, such as clearing the
                ' code of a blocked article.
                If ColocaArticulo(e.RowIndex) = False Then
                    StrGrLineas.DataGr.UpdateCellValue(e.ColumnIndex, e.RowIndex)
                    MostrarComboArticulos(e.RowIndex)
                End If
            ElseIf Columna = _ColEstado Then
                ColocaTarifa(e.RowIndex)
            ElseIf Columna = _ColUdPedido Then
                ' In a direct delivery note, ordered units are copied into delivery units only
                ' when the delivery cell is empty. For example, ordered 10 with a blank delivery
                ' cell gives 10, while a delivery value of 8 stays 8.
                If _EsAlbaranDirecto Then
                    If StrGrLineas.DataGr.Item(_ColUdAlbaran, e.RowIndex).Value Is Nothing OrElse StrGrLineas.DataGr.Item(_ColUdAlbaran, e.RowIndex).Value.ToString = "" Then
                        StrGrLineas.DataGr.Item(_ColUdAlbaran, e.RowIndex).Value = StrGrLineas.DataGr.Item(_ColUdPedido, e.RowIndex).Value
                    End If
                End If
            ElseIf Columna = _ColKgPedido Then
                ' Same rule as for units, applied to kilos.
                If _EsAlbaranDirecto Then
                    If StrGrLineas.DataGr.Item(_ColKgAlbaran, e.RowIndex).Value Is Nothing OrElse StrGrLineas.DataGr.Item(_ColKgAlbaran, e.RowIndex).Value.ToString = "" Then
                        StrGrLineas.DataGr.Item(_ColKgAlbaran, e.RowIndex).Value = StrGrLineas.DataGr.Item(_ColKgPedido, e.RowIndex).Value
                    End If
                End If
            ElseIf Columna = _ColUdAlbaran OrElse Columna = _ColKgAlbaran OrElse Columna = _ColPrecio Then
                ' Delivery quantities and price feed the line amount, so any edit to them
                ' recomputes it.
                ColocaImporteLinea(e.RowIndex)
            ElseIf Columna = _ColTipIva Then
                ' Here DimeTipos receives the selected operation code and the VAT type just typed
                ' in the cell. Only the VAT percentage cell is written; the surcharge cell keeps
                ' its value.
                Dim tIva As String
                tIva = _core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacionVenta, False)
                Dim tivaori As String
                Dim Fecha As Date
                Dim PorcIva As Double
                tivaori = StrGrLineas.DataGr.Item(_ColTipIva, e.RowIndex).Value.ToString
                If IsDate(TFecha_1.Text) Then
                    Fecha = CDate(TFecha_1.Text)
                Else
                    Fecha = Now
                End If
                _core.Sistema.TiposOperacion.DimeTipos(Fecha, tIva, tivaori, PorcIva, 0)
                StrGrLineas.DataGr.Item(_ColPorcIva, e.RowIndex).Value = PorcIva
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Ensures BFiltrar is added to the grid's own controls once, on the first cell entry, so it
    ''' can sit over a cell.
    ''' </summary>
    Private _BFiltrarInsertado As Boolean

    ''' <summary>
    ''' Hides the filter button on every cell entry and shows it again only when the article code
    ''' column is entered.
    ''' </summary>
    Private Sub DataGrLineas_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles StrGrLineas.CellEnter
        Try
            If Not _BFiltrarInsertado Then
                _BFiltrarInsertado = True
                StrGrLineas.DataGr.Controls.Add(BFiltrar)
            End If
            BFiltrar.Visible = False
            Dim col As Integer = e.ColumnIndex
            If col = _ColLinea Then
            ElseIf col = _ColCodArticulo Then
                Dim Loc As Point = StrGrLineas.DataGr.CoordenadasFinalCeldaActiva(BFiltrar, True, "")
                ' Shifts the button left by the grid's Left plus 8 pixels, the same offset used
                ' when placing CoCodigo.
                BFiltrar.Left -= StrGrLineas.DataGr.Left + 8
            ElseIf col = _ColConcepto Then
                If PermitirCambiarConceptoMenuItem.Checked = True Then
                Else
                End If
            ElseIf col = _ColTipIva Then
                If PermitirCambiarTipoDeIvaMenuItem.Checked = True Then
                Else
                End If
            ElseIf col = _ColPorcIva OrElse col = _ColTipoPrecio OrElse col = _ColImporteBruto Then
            ElseIf col = _ColUdAlbaran OrElse col = _ColKgAlbaran Then
                If _EsPedido Then
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' A right-click on the price column opens MenuPrecios at the mouse. Because e.X is relative to
    ''' the cell, the widths of the displayed columns before it are added. For example, visible
    ''' widths of 40, 100 and 60 and a click at X=12 place the menu at 212.
    ''' </summary>
    Private Sub DataGrLineas_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles StrGrLineas.CellMouseDown
        Try
            If e.Button = MouseButtons.Right Then
                If e.ColumnIndex = _ColPrecio Then
                    Dim ancho As Integer = 0
                    For i = 0 To e.ColumnIndex - 1
                        If StrGrLineas.DataGr.Columns(i).Displayed Then
                            ancho += StrGrLineas.DataGr.Columns.Item(i).Width
                        End If
                    Next
                    SW.Form.Control.__Menu.__PopUp(StrGrLineas, MenuPrecios, e.X + ancho, e.Y)

                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try

    End Sub

    Private Sub DataGrLineas_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles StrGrLineas.KeyDownGrid
        Try
            Select Case e.KeyCode
                Case Keys.Left
                    If StrGrLineas.DataGr.CurrentCell.ColumnIndex = _ColDescripcion Then


                    End If

            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' True only when ordered units, ordered kilos and the article code are all empty; an error
    ''' counts as not empty.
    ''' </summary>
    Private Function LineaEstaVacia(fila As Integer) As Boolean
        Try
            If TextoCelda(_ColUdPedido, fila) = "" Then
                If TextoCelda(_ColKgPedido, fila) = "" Then
                    If TextoCelda(_ColCodArticulo, fila) = "" Then
                        Return True
                    End If
                End If
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Row 0 is skipped because the check reads the row above. Nothing is done while the article
    ''' combo is visible.
    ''' </summary>
    Private Sub DataGrLineas_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles StrGrLineas.RowEnter
        Try
            'Cuando entro en la nueva línea selecciono el código de artículo
            If e.RowIndex > 0 Then
                If Me.CoCodigo.Visible Then Exit Sub
                If LineaEstaVacia(e.RowIndex) AndAlso (e.ColumnIndex > _ColUdPedido OrElse TextoCelda(_ColCodArticulo, e.RowIndex - 1) = "") Then
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub DataGrLineas_UserDeletingRow(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs) Handles StrGrLineas.UserDeletingRow
        ' The grid never removes the row itself. The line is deleted in the stored document
        ' instead, and the grid is refilled from it by Rellenar.
        e.Cancel = True
        Try
            ' The line number comes from cell 1; when that yields 0, the user is asked for the
            ' line number. An empty or non-numeric answer abandons the deletion.
            Dim Linea As Integer = A_Integer_O(e.Row.Cells(1).Value)
            If Linea = 0 Then
                Dim texto As String
                texto = InputBox("Nº de línea a borrar:")
                If texto = "" Then
                    e.Cancel = True
                    Exit Sub
                ElseIf Not IsNumeric(texto) Then
                    e.Cancel = True
                    Exit Sub
                End If
                Linea = CInt(texto)
            End If
            ' The document is saved before the line is deleted by its number; if the save fails,
            ' nothing is deleted.
            If Grabar(False, True, True) Then
                If _core.Empresa.Docs.AlbV.Lineas.BorrarLinea(_CodigoPedido, Linea) Then
                    e.Cancel = True
                    Rellenar()
                Else
                    e.Cancel = True
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try


    End Sub


    ''' <summary>
    ''' Printing needs a document code, so an unsaved document prints nothing.
    ''' </summary>
    Private Sub ImprimirPedidoMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirPedidoMenuItem.Click
        If _CodigoPedido <> "" Then _core.Empresa.Docs.AlbV.ImprimirPedido(_CodigoPedido, "", False, False, _PSetting)
    End Sub

    Private Sub ImprimirAlbaranMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirAlbaranMenuItem.Click
        If _CodigoPedido <> "" Then _core.Empresa.Docs.AlbV.ImprimirAlbaran(_CodigoPedido, False, "")
    End Sub

    Private Sub BFecha_0_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click
        SW.Util.MostrarCalendario(TFecha_0, "")
    End Sub

    Private Sub BFecha_1_Click(sender As Object, e As EventArgs) Handles BFecha_1.Click
        SW.Util.MostrarCalendario(TFecha_1, "")
    End Sub


    Private Sub BTerceroInterno_Click(sender As Object, e As EventArgs) Handles BTerceroInterno.Click
        _core.Empresa.Terceros.SeleccionarTercerosInternos(TTerceroInterno, False)
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by the menu item and the button. The expedition reader screen opens only after a
    ''' successful save, and the grid is reloaded afterwards to show what that screen changed.
    ''' </summary>
    Private Sub LectorMenuItem_Click(sender As Object, e As EventArgs) Handles LectorMenuItem.Click, BExpedicionLector.Click
        Try
            If Grabar(True, True, True) Then
                _core.Empresa.Docs.AlbV.WinPantallaExpedicionLector(_CodigoPedido, False)
                Rellenar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Same save, open and reload sequence as the reader screen, but it opens the expedition screen
    ''' by Id.
    ''' </summary>
    Private Sub ExpeIDMenuItem_Click(sender As Object, e As EventArgs) Handles ExpeIDMenuItem.Click, BExpedicionId.Click
        Try
            If Grabar(True, True, True) Then
                _core.Empresa.Docs.AlbV.WinPantallaExpedicionPorId(_CodigoPedido, "")
                Rellenar()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub VerDetalleMenuItem_Click(sender As Object, e As EventArgs) Handles VerDetalleMenuItem.Click
        SplitC.Panel2Collapsed = Not Me.VerDetalleMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Container control needs a saved document code; without one, the user is told to save first.
    ''' </summary>
    Private Sub EnvasesMenuItem_Click(sender As Object, e As EventArgs) Handles EnvasesMenuItem.Click, TSB_Envases.Click
        Try
            If _CodigoPedido <> "" Then

                _core.Empresa.Envases.WinPantallaControlEnvases(_CodigoPedido, Nothing)

            Else
                MsgBox("El pedido debe de estar grabado para poder incluir envases")

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The weekday label changes only when the text parses as a date, so a partly typed date leaves
    ''' the previous weekday in place.
    ''' </summary>
    Private Sub TFecha_0_TextChanged(sender As Object, e As EventArgs) Handles TFecha_0.TextChanged
        Try
            If IsDate(TFecha_0.Text) Then
                LFecha_0.Text = Format(CDate(TFecha_0.Text), "dddd")
            End If
        Catch
        End Try
    End Sub

    Private Sub TFecha_1_TextChanged(sender As Object, e As EventArgs) Handles TFecha_1.TextChanged
        Try
            If IsDate(TFecha_1.Text) Then
                LFecha_1.Text = Format(CDate(TFecha_1.Text), "dddd")
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all four discount boxes. The discounts are combined multiplicatively as (1 − Π(1 −
    ''' d/100)) × 100 rather than added. For example, 10 and 5 with the others at 0 give (1 − 0.90 ×
    ''' 0.95) × 100 = 14.5, not 15.
    ''' </summary>
    Private Sub TPDtoComercial_TextChanged(sender As Object, e As EventArgs) Handles TPDtoComercial.TextChanged, TPDtoProntoPago.TextChanged, TPDtoPromocion.TextChanged, TPDtoEspecial.TextChanged
        Try
            Dim comercial As Double = TPDtoComercial.Text.A_Double
            Dim promocion As Double = TPDtoPromocion.Text.A_Double
            Dim pp As Double = TPDtoProntoPago.Text.A_Double
            Dim especial As Double = TPDtoEspecial.Text.A_Double

            Dim x As Double = (1 - (1 - comercial / 100) * (1 - promocion / 100) * (1 - pp / 100) * (1 - especial / 100)) * 100

            TPDescuento.Text = x.ToString
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try


    End Sub
End Class
