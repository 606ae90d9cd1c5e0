' Supports the line grid of a document-editing form, where a document can be tied to an order
' through _CodigoPedido. ComprobarColumnas styles the StrGrLineas columns, and PermitirDatos locks
' the form when the user lacks edit rights or the document is conformado. When an article code is
' entered, ColocaArticulo fills the line in this order: concept, cost centre, price type, unit
' label, VAT through ColocaIva, tariff price through DimePrecioTarifa, minimum-quantity checks, a
' PVP fallback, and finally ColocaImporteLinea. The cell event handlers use the same column index
' fields and the _EsPedido/_PrepararPedido flags to skip cells that should not be typed in.
' ColocarValoresDefecto renumbers and validates order lines. Every method catches its own
' exceptions and shows them with SW.Util.MostrarError; a Boolean function that fails this way
' returns False by default.
Imports CalriRia
Imports StrControles
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DorraLor
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Friend Class FAlbCEditar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True on success. The styling block only runs while _ColCodPedido is still visible,
    ''' and the first step hides that column, so a later call skips straight to
    ''' PermitirColumnasPreparar, the sort mode and the optional layout read.
    ''' </summary>
    Private Function ComprobarColumnas(LeerLayout As Boolean) As Boolean
        Try
            If StrGrLineas.StrGr.Columns.Count > 0 Then
                ' Because the block is gated on this flag, any later change to the Concepto or
                ' TipIva menu options does not re-run the ReadOnly settings below. Only the
                ' CellEnter skipping reflects such a change.
                If StrGrLineas.StrGr.Columns(_ColCodPedido).Visible Then
                    StrGrLineas.StrGr.Columns(_ColCodPedido).Visible = False
                    StrGrLineas.StrGr.PermitirMostrarColumna(_ColCodPedido) = False
                    StrGrLineas.StrGr.Columns(_ColLinea).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.StrGr.Columns(_ColLinea).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColLinea).Width = My.Settings.AlbC_AnchoColLinea
                    StrGrLineas.StrGr.Columns(_ColUdPedido).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColUdPedido).Width = My.Settings.AlbC_AnchoColUdPedido
                    StrGrLineas.StrGr.Columns(_ColKgPedido).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColKgPedido).Width = My.Settings.AlbC_AnchoColKgPedido
                    StrGrLineas.StrGr.Columns(_ColCodArticulo).Width = My.Settings.AlbC_AnchoColCodArticulo
                    StrGrLineas.StrGr.Columns(_ColConcepto).Width = My.Settings.AlbC_AnchoColConcepto
                    ' Concepto is white and editable only when this option is checked.
                    ' DataGrLineas_CellEnter reads the same option and jumps past the cell
                    ' otherwise.
                    If PermitirCambiarConceptoMenuItem.Checked Then
                        StrGrLineas.StrGr.Columns(_ColConcepto).DefaultCellStyle.BackColor = Color.White
                        StrGrLineas.StrGr.Columns(_ColConcepto).ReadOnly = False
                    Else
                        StrGrLineas.StrGr.Columns(_ColConcepto).DefaultCellStyle.BackColor = Color.Yellow
                        StrGrLineas.StrGr.Columns(_ColConcepto).ReadOnly = True
                    End If
                    StrGrLineas.StrGr.Columns(_ColDescripcion).Width = My.Settings.AlbC_AnchoColDescripcion
                    StrGrLineas.StrGr.Columns(_ColEnvase).Width = My.Settings.AlbC_AnchoColEnvase
                    StrGrLineas.StrGr.Columns(_ColCentroCoste).Width = My.Settings.AlbC_AnchoColCentroCoste
                    ' The cost-centre column is shown or hidden from the VerCentroCostePorLinea
                    ' check state at the moment of configuration.
                    StrGrLineas.StrGr.Columns(_ColCentroCoste).Visible = VerCentroCostePorLinea.Checked
                    StrGrLineas.StrGr.Columns(_ColPrecio).Width = My.Settings.AlbC_AnchoColPrecio
                    StrGrLineas.StrGr.Columns(_ColPrecio).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The Ud column holds the unit label that ColocaArticulo writes ("/kg" or "/"
                    ' plus the article format). It uses a fixed width rather than a saved setting.
                    StrGrLineas.StrGr.Columns(_ColUd).Width = 35
                    StrGrLineas.StrGr.Columns(_ColUd).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    StrGrLineas.StrGr.Columns(_ColUd).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.StrGr.Columns(_ColUd).ReadOnly = True
                    StrGrLineas.StrGr.Columns(_ColUdAlbaran).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColUdAlbaran).Width = My.Settings.AlbC_AnchoColUdAlbaran
                    StrGrLineas.StrGr.Columns(_ColKgAlbaran).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColKgAlbaran).Width = My.Settings.AlbC_AnchoColKgAlbaran
                    ' For an order that is not being prepared, the delivered ud/kg cells are only
                    ' coloured yellow here. Their skipping is done by DataGrLineas_CellEnter
                    ' sending Enter.
                    If _EsPedido And Not _PrepararPedido Then
                        StrGrLineas.StrGr.Columns(_ColUdAlbaran).DefaultCellStyle.BackColor = Color.Yellow
                        StrGrLineas.StrGr.Columns(_ColKgAlbaran).DefaultCellStyle.BackColor = Color.Yellow
                    End If
                    StrGrLineas.StrGr.Columns(_ColImporteBruto).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColImporteBruto).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.StrGr.Columns(_ColImporteBruto).Width = My.Settings.AlbC_AnchoColImporteBruto
                    StrGrLineas.StrGr.Columns(_ColTipoPrecio).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.StrGr.Columns(_ColTipoPrecio).Width = 50
                    ' This works the same way as Concepto: the VAT type is editable only with
                    ' PermitirCambiarTipoDeIvaMenuItem checked, and CellEnter skips the cell
                    ' otherwise.
                    If PermitirCambiarTipoDeIvaMenuItem.Checked Then
                        StrGrLineas.StrGr.Columns(_ColTipIva).DefaultCellStyle.BackColor = Color.White
                        StrGrLineas.StrGr.Columns(_ColTipIva).ReadOnly = False
                    Else
                        StrGrLineas.StrGr.Columns(_ColTipIva).DefaultCellStyle.BackColor = Color.Yellow
                        StrGrLineas.StrGr.Columns(_ColTipIva).ReadOnly = True
                    End If
                    StrGrLineas.StrGr.Columns(_ColTipIva).Width = 50
                    StrGrLineas.StrGr.Columns(_ColPorcIva).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.StrGr.Columns(_ColPorcIva).Width = 50
                    StrGrLineas.StrGr.Columns(_ColPorcIva).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' The initial quantity columns (UdIni, kgIni) are always read-only display
                    ' columns.
                    StrGrLineas.StrGr.Columns(_ColUdIni).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.StrGr.Columns(_ColUdIni).Width = 50
                    StrGrLineas.StrGr.Columns(_ColUdIni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColUdIni).ReadOnly = True
                    StrGrLineas.StrGr.Columns(_ColkgIni).DefaultCellStyle.BackColor = Color.Yellow
                    StrGrLineas.StrGr.Columns(_ColkgIni).Width = 50
                    StrGrLineas.StrGr.Columns(_ColkgIni).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    StrGrLineas.StrGr.Columns(_ColkgIni).ReadOnly = True
                End If
                ' This runs on every call, including calls made after the columns have already
                ' been styled.
                PermitirColumnasPreparar()
                ' Sorting is turned off. ColocarValoresDefecto numbers lines by their row
                ' position, so a re-sorted view would make it renumber them.
                StrGrLineas.StrGr.Ordenacion = DataGridViewColumnSortMode.NotSortable
                If LeerLayout Then
                    StrGrLineas.StrGr.LeerLayout("")
                End If
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' This method only ever locks controls and never re-enables them. It returns True unless an
    ''' exception occurs.
    ''' </summary>
    Private Function PermitirDatos() As Boolean
        Try
            Dim Permitir As Boolean = True
            ' Without edit rights, saving, partial closing and BTotal are switched off
            ' immediately. The block further down repeats these settings.
            If Not TienePermisosEditar() Then
                Permitir = False
                TSB_Grabar.Enabled = False
                TSB_CierreParcial.Enabled = False
                BTotal.Visible = False
            End If
            ' A conformado document is locked even for a user who has edit rights.
            If _EstaConformado Then
                Permitir = False
            End If
            If Not Permitir Then
                ' Not Permitir is always True inside this block, so the grid becomes read-only and
                ' every listed group and button is disabled.
                StrGrLineas.StrGr.ReadOnly = Not Permitir
                TDe.Enabled = Permitir
                GrDocumento.Enabled = Permitir
                GrFechas.Enabled = Permitir
                GrTercero.Enabled = Permitir
                TSB_Grabar.Enabled = Permitir
                TSB_CierreParcial.Enabled = Permitir
                GrCondiciones.Enabled = Permitir
                GrDatosOrigen.Enabled = Permitir
                GrDespiece.Enabled = Permitir
                GrLugarEntrega.Enabled = Permitir
                GrDatosBasicos.Enabled = Permitir
                BTotal.Visible = Permitir
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Typed values win over the _ClEvT defaults for payment method and day. Returns True when
    ''' conditions text already exists or the lookup finds a row. Returns False (Boolean default)
    ''' when there is no payment method or no matching row.
    ''' </summary>
    Private Function ColocarFormaPago() As Boolean
        Try
            Dim TFP As String = TFPago.Text
            If TFP = "" Then TFP = _ClEvT.FormaPago
            Dim TDP As String = TDiaPago.Text
            If TDP = "" Then TDP = _ClEvT.DiaPago
            ' The day box is only written when a value exists, so an empty default leaves it
            ' unchanged.
            If TDP <> "" Then TDiaPago.Text = TDP
            If TFP <> "" Then
                TFPago.Text = TFP
                ' Existing conditions text is kept as it is. The lookup only fills an empty box.
                If TCondiciones.Text <> "" Then
                    Return True
                End If
                ' Single quotes are doubled so that a code keeps its apostrophe inside the SQL
                ' literal; for example, A'B becomes 'A''B'.
                Dim Sql As String = "SELECT DESCRIPCION FROM TB_FPAGO WHERE FORMA_PAGO='" & TFP.Replace("'", "''") & "'"
                Dim Rs As Object() = _Sesion.Db.DimeValorCampos(Sql)
                ' Rs(0) is the DESCRIPCION column. If no row comes back, execution falls through
                ' and the function returns False.
                If Rs IsNot Nothing Then
                    TCondiciones.Text = Rs(0).ToString
                    Return True
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' When editing starts on the article code of a line not tied to an order, concept and price
    ''' are cleared so that ColocaArticulo can fill them again. The status text is cleared for any
    ''' edited cell.
    ''' </summary>
    Private Sub DataGrLineas_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs)
        Try

            If e.ColumnIndex = _ColCodArticulo Then
                If _CodigoPedido = "" Then
                    StrGrLineas.StrGr(_ColConcepto, e.RowIndex).Value = ""
                    StrGrLineas.StrGr(_ColPrecio, e.RowIndex).Value = ""
                End If
            End If
            TSL_Info.Text = ""
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The date comes from TFechaEntrega when it parses, otherwise from Now. The VAT type comes
    ''' from the article, and the percentage comes from DimeTipos using the operation type selected
    ''' in CoTipoOperacion. An empty article code clears both VAT cells and returns False.
    ''' </summary>
    Private Function ColocaIva(FilA As Integer) As Boolean
        Try
            Dim Fecha As Date
            If IsDate(TFechaEntrega.Text) Then
                Fecha = CDate(TFechaEntrega.Text)
            Else
                Fecha = Now
            End If
            Dim CodigoArticulo As String = StrGrLineas.Texto(_ColCodArticulo, FilA)
            If CodigoArticulo = "" Then
                StrGrLineas.StrGr(_ColTipIva, FilA).Value = ""
                StrGrLineas.StrGr(_ColPorcIva, FilA).Value = Nothing
                Return False
            End If
            Dim TipoIva As String = ModGlobal._ST.Core.Empresa.Articulos.DimeTipoIva(True, CodigoArticulo)
            Dim Tofe As String = ModGlobal._ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacion, False)
            Dim PorIva As Double = 0
            Dim PorRec As Double = 0
            ModGlobal._ST.Core.Sistema.TiposOperacion.DimeTipos(Fecha, Tofe, TipoIva, PorIva, PorRec)
            StrGrLineas.StrGr(_ColTipIva, FilA).Value = TipoIva
            StrGrLineas.StrGr(_ColPorcIva, FilA).Value = PorIva
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reads the article code from the row and fills the other cells from article data. Returns
    ''' False if the article is blocked or an exception is shown.
    ''' </summary>
    Private Function ColocaArticulo(Fila As Integer) As Boolean
        Try
            Dim Articulo As String = StrGrLineas.StrGr(_ColCodArticulo, Fila).Value.ToString
            Dim Formato As String = ""
            Dim TipoPrecio As Integer
            Dim FBloq As DateTime
            Dim PVP As Double

            Dim Envase As String = ""
            Dim Concepto As String = ModGlobal._ST.Core.Empresa.Articulos.DimeNombreArti(Articulo, TTercero.Text, TCentro.Text, TipoPrecio, Envase, "", "", PVP, FBloq, 0, "", Formato, "", "")
            Dim CentroCoste As String
            ' Cost centre CCoste_C1 is only read when the article name was found; an unknown code
            ' gets an empty cost centre.
            If Concepto <> "" Then
                CentroCoste = ModGlobal._ST.Core.Empresa.Articulos.ValorCampo(Articulo, "CCoste_C1", False).ToString
            Else
                CentroCoste = ""
            End If
            StrGrLineas.StrGr(_ColCentroCoste, Fila).Value = CentroCoste
            StrGrLineas.StrGr(_ColConcepto, Fila).Value = Concepto
            ' Math.Abs means a negative price type is handled like its positive value; for
            ' example, -1 follows the per-unit branch.
            TipoPrecio = Math.Abs(TipoPrecio)
            StrGrLineas.StrGr(_ColTipoPrecio, Fila).Value = TipoPrecio
            ' The price is reset to 0 first so that a price from a previous article cannot remain.
            ' The PVP fallback further down depends on this zero.
            StrGrLineas.StrGr(_ColPrecio, Fila).Value = 0
            ' Price type 1 is priced per unit, with the label "/" plus the format. Every other
            ' type gets "/kg". The two delivered-quantity cells swap fonts so they are styled
            ' differently depending on price type.
            If TipoPrecio = 1 Then
                StrGrLineas.StrGr(_ColUdAlbaran, Fila).Style.Font = TTercero.Font
                StrGrLineas.StrGr(_ColKgAlbaran, Fila).Style.Font = TCentro.Font
                StrGrLineas.StrGr(_ColUd, Fila).Value = "/" & Formato
            Else
                StrGrLineas.StrGr(_ColUdAlbaran, Fila).Style.Font = TCentro.Font
                StrGrLineas.StrGr(_ColKgAlbaran, Fila).Style.Font = TTercero.Font
                StrGrLineas.StrGr(_ColUd, Fila).Value = "/kg"
            End If
            ColocaIva(Fila)
            ' Any block date later than the OLE Automation zero date marks the article as blocked.
            ' The code is cleared and False is returned before any pricing or minimum check. The
            ' concept, cost centre and VAT written above stay in the row.
            If FBloq > Date.FromOADate(0) Then
                MsgBox("El artículo " & Articulo & "-" & Concepto & "  esta bloqueado: " & Format(FBloq, "d"))
                StrGrLineas.StrGr(_ColCodArticulo, Fila).Value = ""
                Return False
            End If
            If TTarifa.Text <> "" Then
                ' A tariff price only replaces the zero when it is non-zero.
                Dim Precio As Double = DimePrecioTarifa(Fila)
                If Precio <> 0 Then StrGrLineas.StrGr(_ColPrecio, Fila).Value = Precio
            End If
            ' If both quantities are zero, the minimum is written into the unit or kg column that
            ' matches the price type. Otherwise the user is asked to raise a lower quantity. For
            ' example, with type 1, minimum 10 and 4 units, answering Yes sets units to 10 and kg
            ' is ignored. The tariff price above was computed with the earlier quantities.
            Dim Rs As Object() = StrT.Datos.Articulos.DimeValorCampos(Articulo, "C_CANTIDAD_PEDIDO_MIN")
            If Rs IsNot Nothing Then
                Dim CantidadMinimaPedido As Double = _Sesion.Db.A_Double(Rs(0))
                If CantidadMinimaPedido > 0 Then
                    Dim kgs As Double = StrGrLineas.StrGr(_ColKgPedido, Fila).Value.ToString.A_Double
                    Dim Uds As Double = StrGrLineas.StrGr(_ColUdPedido, Fila).Value.ToString.A_Double
                    If kgs = 0 And Uds = 0 Then
                        If TipoPrecio = 1 Then
                            StrGrLineas.StrGr(_ColUdPedido, Fila).Value = CantidadMinimaPedido
                        Else
                            StrGrLineas.StrGr(_ColKgPedido, Fila).Value = CantidadMinimaPedido
                        End If
                        SW.Util.DarMensaje("Cantidad mínima " & CantidadMinimaPedido)
                    Else
                        If TipoPrecio = 1 Then
                            If Uds < CantidadMinimaPedido Then
                                If MsgBox("Cantidad mínima:" & CantidadMinimaPedido.ToString & " ud", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    StrGrLineas.StrGr(_ColUdPedido, Fila).Value = CantidadMinimaPedido
                                End If
                            End If
                        Else
                            If kgs < CantidadMinimaPedido Then
                                If MsgBox("Cantidad mínima:" & CantidadMinimaPedido.ToString & " kg", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    StrGrLineas.StrGr(_ColKgPedido, Fila).Value = CantidadMinimaPedido
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' The article PVP is only used when no other step has set a non-zero price.
            If PVP <> 0 And StrGrLineas.ValorD(_ColPrecio, Fila) = 0 Then
                StrGrLineas.StrGr(_ColPrecio, Fila).Value = Format(PVP, "")
            End If
            ' The line amount is recomputed last, so it uses the final price and quantities.
            ColocaImporteLinea(Fila)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The date is the delivery date when the TarifaCFechaEntrega parameter is on and that date
    ''' parses. Otherwise it is the order date, and then Now. It is passed as dd/MM/yyyy together
    ''' with both quantities and the currency. Without a tariff the result is 0.
    ''' </summary>
    Private Function DimePrecioTarifa(fila As Integer) As Double
        If TTarifa.Text <> "" Then
            Dim Kgs As Double = StrGrLineas.StrGr(_ColKgPedido, fila).Value.ToString.A_Double
            Dim Uds As Double = StrGrLineas.StrGr(_ColUdPedido, fila).Value.ToString.A_Double
            Dim Articulo As String = StrGrLineas.StrGr.Texto(_ColCodArticulo, fila)
            Dim Fecha As Date
            If ModGlobal._ST.Core.ParametroConfiguracion("TarifaCFechaEntrega").A_Boolean And IsDate(TFechaEntrega.Text) Then
                Fecha = CDate(TFechaEntrega.Text)
            ElseIf IsDate(TFechaPedido.Text) Then
                Fecha = CDate(TFechaPedido.Text)
            Else
                Fecha = Now
            End If
            Return ModGlobal._ST.Core.Empresa.Tarifas.DimePrecio(True, TTarifa.Text, Articulo, Uds, Kgs, CoDivisa.Text, Format(Fecha, "dd/MM/yyyy"), False, "", "", False, Nothing, 0)
        Else
            Return 0
        End If
    End Function

    Private Sub DataGrLineas_CellEnter(sender As Object, e As DataGridViewCellEventArgs)
        Try
            ' BFiltrar is added to the grid's controls once, guarded by ClarctCreado. It is then
            ' hidden on every cell entry and only repositioned for the article code column.
            If Not ClarctCreado Then
                ClarctCreado = True
                StrGrLineas.StrGr.Controls.Add(BFiltrar)
            End If
            BFiltrar.Visible = False
            Dim ColumnIndex As Integer = e.ColumnIndex
            If ColumnIndex = _ColLinea Then
                ' Right moves past Linea, which is never typed into.
                SendKeys.Send("{RIGHT}")
            ElseIf ColumnIndex = _ColCodArticulo Then
                Dim P As Point = StrGrLineas.StrGr.CoordenadasFinalCeldaActiva(BFiltrar, True, "")
                ' After the grid helper places BFiltrar for the active cell, its Left is shifted
                ' back by the grid's own Left plus 8 pixels.
                BFiltrar.Left -= StrGrLineas.StrGr.Left + 8
            ElseIf ColumnIndex = _ColConcepto Then
                If PermitirCambiarConceptoMenuItem.Checked Then
                Else
                    SendKeys.Send("{RIGHT}")
                End If
            ElseIf ColumnIndex = _ColTipIva Then
                If PermitirCambiarTipoDeIvaMenuItem.Checked Then
                Else
                    SendKeys.Send("{ENTER}")
                End If
            ElseIf ColumnIndex = _ColPorcIva OrElse ColumnIndex = _ColTipoPrecio OrElse ColumnIndex = _ColImporteBruto Then
                SendKeys.Send("{ENTER}")
            ElseIf ColumnIndex = _ColUdAlbaran OrElse ColumnIndex = _ColKgAlbaran Then
                If _EsPedido And Not _PrepararPedido Then
                    SendKeys.Send("{ENTER}")
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only a right-click on the price column opens MePrecios. e.X is relative to the cell, so the
    ''' widths of the displayed columns to its left are added; for example, widths 40, 60 and 120
    ''' with a click at X=15 put the menu at 235.
    ''' </summary>
    Private Sub DataGrLineas_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs)
        Try
            If e.Button = MouseButtons.Right Then
                If e.ColumnIndex = _ColPrecio Then
                    Dim x As Integer = 0
                    Dim n As Integer = e.ColumnIndex - 1
                    For i As Integer = 0 To n
                        If StrGrLineas.StrGr.Columns(i).Displayed Then
                            x += StrGrLineas.StrGr.Columns(i).Width
                        End If
                    Next
                    SW.Form.Control.__Menu.__PopUp(StrGrLineas, MePrecios, e.X + x, e.Y)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Function ColocarValoresDefecto() As Boolean
        Try
            ' Lines of a document not tied to an order are accepted without changes.
            If _CodigoPedido = "" Then Return True
            Dim RowCount As Integer = StrGrLineas.StrGr.RowCount
            ' The loop stops at RowCount-2, which leaves out the last row. With zero or one row
            ' the loop does not run, and True is returned.
            For i As Integer = 0 To RowCount - 2
                Dim Fila As DataGridViewRow = StrGrLineas.StrGr.Rows(i)
                ' An empty column 0 receives the order code.
                If Fila.Cells(0).Value.ToString = "" Then Fila.Cells(0).Value = _CodigoPedido
                Dim L As Integer = i + 1
                Dim V As String = Convert.ToString(Fila.Cells(_ColLinea).Value)
                ' An empty Linea is set to its position here, so the check that follows finds it
                ' equal and shows no message.
                If V = "" Then Fila.Cells(_ColLinea).Value = L
                If Fila.Cells(_ColLinea).Value Is Nothing Then
                    Fila.Cells(_ColLinea).Value = L
                Else
                    Dim Linea As Integer = Fila.Cells(_ColLinea).Value.ToString.A_Integer
                    If Linea = L Then
                    Else
                        SW.Util.DarMensaje("Reordenando líneas")
                        Fila.Cells(_ColLinea).Value = L
                    End If
                End If
                ' The first line with an empty concept stops the loop and returns False. Earlier
                ' rows have already been renumbered by then.
                If Fila.Cells(_ColConcepto).Value.ToString = "" Then
                    MsgBox("La línea " & (i + 1) & " tiene mal colocado el artículo. Por favor, corríjalo y vuelva a grabar")
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
End Class
End Namespace
