' Point-of-sale form actions that check a sale, save it as a sales delivery note or as an invoice
' with its lines, record the payment, print the document and lock the form. BFinalizar runs the
' checks and then calls GrabarTicketAlbaran or GrabarTicket. When TPV_GeneraAlbV is set,
' GrabarTicket itself calls GrabarTicketAlbaran and imports that note into the invoice. Both save
' paths read the shared line table _DtLineas and the _TPV_* settings. On success each one clears
' HayCambios and disables the customer, code and summary frames. The other handlers move focus
' between the units, reference and cash fields, step the units and read prefixed reference codes.
Imports SL
Imports SL.Datos
Imports SW
Imports SW.Util
Imports SW.Form.__Eventos
Imports CalriRia
Imports DrameZa
Imports NorsaNia
Imports StrExtensiones.Extensiones
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.Utils


Namespace StrTrazabilidad

Partial Public Class FTpv
    Inherits System.Windows.Forms.Form

#Region "ACTIONS"

    ''' <summary>
    ''' Checks run in a fixed order: customer, lines, total, re-edit confirmation, then payment. The
    ''' first one that fails shows a message, focuses the field involved and returns before anything
    ''' is saved. The customer counts as valid only when LClienteOk reads exactly "OK".
    ''' </summary>
    Private Sub BFinalizar_Click(sender As System.Object, e As System.EventArgs) Handles BFinalizar.Click
        Try
            If LClienteOk.Text <> "OK" Then
                DarMensaje("¿CLIENTE?")
                TCodigoCliente.Focus()
                Exit Sub
            End If
            If Not _DtLineas.Rows.Count > 0 Then
                DarMensaje("LINEAS??")
                If TReferencia.Enabled Then TReferencia.Focus()
                Exit Sub
            End If
            ' Only a total of exactly zero stops the sale here, so a negative total passes this
            ' check.
            If LImporteTotal.Text.A_Double = 0 Then
                DarMensaje("¿IMPORTE?")
                If TReferencia.Enabled Then TReferencia.Focus()
                Exit Sub
            End If

            ' A non-empty EditandoTicket means an earlier ticket is being re-edited. This handler
            ' only asks for confirmation, and answering No cancels the save.
            If EditandoTicket <> "" Then
                If MsgBox("EL ANTERIOR TICKET '" & EditandoTicket & "' QUEDARÁ TOTALMENTE ANULADO." & vbCrLf & "¿DESEA CONTINUAR?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Else
                    DarMensaje("CANCELADO")
                    Exit Sub
                End If
            End If

            ' A cash sale is blocked while LCambio holds a negative value. Card and delivery-note
            ' sales need no further check here. A sale with none of the three options selected is
            ' rejected.
            If RaContado.Checked Then
                If LCambio.Text.A_Double() < 0 Then
                    DarMensaje("¿Entregado?")
                    TEntregado.Focus()
                    Exit Sub
                End If
            ElseIf RaTarjeta.Checked Then
            ElseIf ChAlbaran.Checked Then
            Else
                MsgBox("Indique CONTADO o TARJETA")
                If RaContado.Enabled Then RaContado.Focus()
                Exit Sub
            End If

            ' The delivery-note checkbox takes priority over the cash or card choice. The values
            ' returned by both save methods are ignored here.
            If ChAlbaran.Checked Then
                GrabarTicketAlbaran()
            Else
                If RaContado.Checked Then
                    GrabarTicket()
                ElseIf RaTarjeta.Checked Then
                    GrabarTicket()
                Else
                    MsgBox("No se ha indicado la forma de pago")
                End If
            End If


        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Writes the note header, then one line per row of _DtLineas, then relinks reception elements
    ''' and closes the note. It returns the note code. When the header fails or an exception occurs
    ''' it returns an unset or empty value, and in VB an unset String compares equal to "". The
    ''' lines are written even if Cerrar later fails.
    ''' </summary>
    Private Function GrabarTicketAlbaran() As String
        Try
            Dim CodigoAlbaran As String

            Dim CodigoArticulo As String
            Dim PvpArticulo As Decimal
            Dim Kg As Double
            Dim CodFormaPago As String
            Dim FormaPago As String

            Dim TipoPrecioArt As Integer

            CodigoAlbaran = ""
            CodigoArticulo = ""
            PvpArticulo = 0
            Kg = 0

            ' The payment type code comes from the item selected in the sale operation-type combo,
            ' and every line saved below reuses it.
            CodFormaPago = ModGlobal._ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacionVenta)

            ' The payment text is CONTADO, TARJETA or PENDIENTE, with any observations added on a
            ' new line. It is passed to the header as a text argument.
            If RaContado.Checked Then
                FormaPago = "CONTADO"
            ElseIf RaTarjeta.Checked Then
                FormaPago = "TARJETA"
            Else
                FormaPago = "PENDIENTE"
            End If
            If TObservaciones.Text <> "" Then FormaPago = FormaPago & vbCrLf & TObservaciones.Text

            CodigoAlbaran = ModGlobal._ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", TCodigoCliente.Text, LCentro.Text, Now, Now, LTipoTercero.Text, ModGlobal._ST.Core.Empresa.Moneda, CodFormaPago, 0, False, FormaPago, "", "", "", _TPV_IvaIncluido, "", 0, "")

            If CodigoAlbaran = "" Then Exit Function

            Dim Linea As Integer
            Dim Dr As DataRow

            Dim Bruto As Double
            Dim Neto As Double
            Dim ImporteLinea As Double

            Linea = 0

            ' Line numbers start at 1 and follow the row order of _DtLineas.
            For Each Dr In _DtLineas.Rows


                Linea = Linea + 1

                CodigoArticulo = Dr("Código").ToString
                ' TIPO_PRECIO on the article record decides which argument receives Cantidad. For
                ' 0, Cantidad goes into Kg and PvpArticulo is 0. For 1, Cantidad goes into
                ' PvpArticulo and Kg is 0. Any other value leaves both as the previous row set
                ' them, or zero on the first row.
                TipoPrecioArt = _Sesion.Db.A_Integer(_ST.Core.Empresa.Articulos.ValorCampo(CodigoArticulo, "TIPO_PRECIO"))

                Bruto = _Sesion.Db.A_Double(Dr("Precio"))
                Neto = _Sesion.Db.A_Double(Dr("PrecioConIva"))

                Select Case TipoPrecioArt
                    Case 0 'POR UNIDAD

                        PvpArticulo = 0
                        Kg = _Sesion.Db.A_Double(Dr("Cantidad"))
                    Case 1 'POR KG
                        Kg = 0
                        PvpArticulo = _Sesion.Db.A_Decimal(Dr("Cantidad"))
                End Select

                ' With IVA-included pricing the line amount is PrecioConIva, otherwise Precio.
                If _TPV_IvaIncluido Then
                    ImporteLinea = Neto
                Else
                    ImporteLinea = Bruto
                End If

                Dim Concepto As String
                Concepto = Dr("Referencia").ToString

                ' GrabarLinea returns 0 when it fails. A failed line is reported, the loop
                ' continues, and the note is still closed afterwards.
                If ModGlobal._ST.Core.Empresa.Docs.AlbV.GrabarLinea(CodigoAlbaran, ModGlobal._ST.Core.Fecha, CodigoArticulo, TCodigoCliente.Text, LCentro.Text, LTipoTercero.Text, CodFormaPago,
                                                           PvpArticulo, Kg, ImporteLinea,
                                                           PvpArticulo, Kg, PvpArticulo, Kg,
                                                           "TPV", "", Concepto, _TPV_IvaIncluido, Linea) = 0 Then
                    MsgBox("Error al grabar la línea " & Linea)
                End If

            Next

            Dim Sql As String

            ' Reception elements tagged with the current TPV ticket code in COD_PEDIDO_VENTA are
            ' repointed to the new note. The ticket code is then cleared so that a later save
            ' cannot relink them again.
            Sql = "UPDATE ELEM_RECEPCION SET"
            Sql = Sql & " COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(CodigoAlbaran)
            Sql = Sql & " WHERE Cod_Pedido_Venta='" & Replace(_TPV_Ticket, "'", "''") & "'"

            _Sesion.Db.EjecutarSql(Sql)
            _TPV_Ticket = ""
            LTicketTpv.Text = ""

            ' LFactura is set and the frames are locked only when Cerrar returns True. The note
            ' code is returned either way.
            If ModGlobal._ST.Core.Empresa.Docs.AlbV.Cerrar(CodigoAlbaran) Then
                LFactura.Text = CodigoAlbaran
                HayCambios = False
                FrCliente.Enabled = False
                FrCodigos.Enabled = False
                FrResumen.Enabled = False
            End If

            GrabarTicketAlbaran = CodigoAlbaran


        Catch ex As Exception
            MostrarError(ex)
            GrabarTicketAlbaran = ""
        End Try


    End Function

    ''' <summary>
    ''' Chooses the series, writes the invoice header and fills in its lines, either by importing a
    ''' new delivery note or directly from _DtLineas. It then recalculates the invoice, records the
    ''' payment, prints, and checks the stored total against the screen.
    ''' </summary>
    Private Function GrabarTicket() As Boolean
        Try
            Dim SerieFra As String
            Dim FmtImpresion As String

            Dim CodFactura As String
            Dim CodFormaPago As String

            Dim Fecha As Date

            Dim CodigoArticulo As String
            Dim CodigoArt As String
            Dim Concepto As String
            Dim Uds As Decimal
            Dim TipoPrecioArt As Integer
            Dim PorcIva As Double
            Dim PorcRe As Double
            Dim CodTipoIva As String
            Dim Peso As Double

            Dim Ud As Integer

            ' The generic customer uses its own invoice series and print format. Imprimir is
            ' called without a format below and works out the format again from the stored
            ' customer by the same rule.
            If TCodigoCliente.Text = _TPV_ClienteGenerico Then
                SerieFra = _TPV_SerieFrasGen
                FmtImpresion = _TPV_FmtImpresionGen
            Else
                SerieFra = _TPV_SerieFras
                FmtImpresion = _TPV_FmtImpresion
            End If

            CodFormaPago = ModGlobal._ST.Core.Sistema.TiposOperacion.WinCodigoSeleccionado(CoTipoOperacionVenta)

            ' One working date is used for the header, the tax-rate lookups and every line.
            Fecha = ModGlobal._ST.Core.DimeFecha(False)
            CodFactura = StrT.Doc.Fra.GrabarCabecera(False, "F", Fecha, ModGlobal._ST.Core.Sistema.Empresa.Delegacion, SerieFra, TCodigoCliente.Text, LCentro.Text, LTipoTercero.Text, "", 0, False, "T", "", CodFormaPago, "", 0, CodPostal, False, "", "", "", Nothing, 0, False, False, "", False)

            If CodFactura = "" Then Exit Function


            ' With TPV_GeneraAlbV set, the lines come from a new delivery note imported as one
            ' invoice line per note line. Otherwise they are written straight from the grid rows.
            If ModGlobal._ST.Core.ParametroConfiguracion("TPV_GeneraAlbV").A_Boolean Then

                Dim CodigoAlbaran As String
                CodigoAlbaran = GrabarTicketAlbaran()
                ' With no delivery note code nothing is imported, charged or printed.
                If CodigoAlbaran = "" Then Exit Function
                StrT.Doc.Fra.ImportarAlbV(CodFactura, Fecha, CodigoAlbaran, True, "", "", 0, "", "", "", "", "", "", 0, "", "", StrT.Doc.Fra.LineasAlb.UnaLineaPorLinea, True, False, True, True, True, True, True, False, False)

            Else

                For Each Dr As DataRow In _DtLineas.Rows

                    CodigoArticulo = Dr("Código").ToString
                    Concepto = Dr("Concepto").ToString

                    Dim Referencia As String
                    Referencia = Dr("Referencia").ToString

                    Uds = _Sesion.Db.A_Decimal(Dr("Cantidad"))
                    Dim Bruto As Double
                    Dim Neto As Double
                    Bruto = _Sesion.Db.A_Double(Dr("Precio"))
                    Neto = _Sesion.Db.A_Double(Dr("PrecioConIva"))

                    CodTipoIva = Dr("CodIva").ToString

                    ' DimeTipos fills PorcIva and PorcRe by reference for this date, payment type
                    ' and tax code.
                    ModGlobal._ST.Core.Sistema.TiposOperacion.DimeTipos(Fecha, CodFormaPago, CodTipoIva, PorcIva, PorcRe)

                    CodigoArt = Dr("Id").ToString
                    Peso = _Sesion.Db.A_Double(Dr("Kg"))
                    ' A row with an Id and a non-zero Kg is saved as price type 0 with that
                    ' weight, for example Id set and Kg 1.25 gives type 0 and weight 1.25. Every
                    ' other row is type 1 with weight 0.
                    If CodigoArt <> "" And Peso <> 0 Then
                        TipoPrecioArt = 0
                    Else
                        TipoPrecioArt = 1
                        Peso = 0
                    End If

                    Dim Ppl As Double
                    If _TPV_IvaIncluido Then
                        Ppl = Neto
                    Else
                        Ppl = Bruto
                    End If

                    ' Ud starts at the Integer default of 0, so invoice lines are numbered from 1.
                    Ud += 1
                    If Not StrT.Doc.Fra.NuevaLinea(False, Fecha, TablaFraVCab, TablaFraVLin, CodFactura, Ud, TipoPrecioArt, LCentro.Text, Uds, Peso, CodigoArticulo, Concepto, Referencia, Ppl, ModGlobal._ST.Core.Empresa.Moneda, 0, 0, 0, 0, CodTipoIva, PorcIva, PorcRe, 0, "", Nothing, Nothing, True, CodigoArt, "", "", _TPV_IvaIncluido, "", "", "", "") Then
                        MsgBox("Error al grabar línea " & Ud)
                    End If

                Next

            End If

            ' Totals are recalculated before pending collections are updated and before TOTAL_DIV
            ' is read back further down.
            StrT.Doc.Fra.Calcular(False, CodFactura, True)
            StrT.Doc.Fra.ActualizarCobrosPtes(False, CodFactura, False)

            'REGISTRAMOS EL COBRO
            Dim PtsVta As Double
            Dim PtsCobrar As Double

            ' Both the sale amount and the amount collected are taken from the on-screen total,
            ' not from the stored invoice.
            PtsVta = LImporteTotal.Text.A_Double
            PtsCobrar = PtsVta


            If RaContado.Checked Then

                ' The cash drawer opens before the cash payment method is looked up. It therefore
                ' opens even when no method has CH_EFECTIVO=1.
                AbrirCajon()

                Dim CodMedioPago As String
                ' The payment is recorded against the first payment method flagged as cash, using
                ' the cash box _TPV_CodCaja. The amount handed over and the change are then stored
                ' on the invoice header.
                CodMedioPago = _Sesion.Db.DimeValorCampo("SELECT COD_M_PAGO FROM TB_MEDIOS_PAGO WHERE CH_EFECTIVO=1")
                If CodMedioPago <> "" Then
                    Call StrT.Doc.Fra.RegistrarCobro(CodFactura, Now, CodMedioPago, PtsVta, _TPV_CodCaja, PtsCobrar, Now, ModGlobal._ST.Core.Empresa.Moneda)
                    _Sesion.Db.EjecutarSql("UPDATE " & TablaFraVCab & " SET P_ENTREGADO=" & _Sesion.Db.SQL.A_Numero(TEntregado.Text.A_Double) & ",P_CAMBIO=" & _Sesion.Db.SQL.A_Numero(LCambio.Text.A_Double) & " WHERE COD_FACTURA='" & Replace(CodFactura, "'", "''") & "'")
                Else
                    MsgBox("NO ENCONTRADO MEDIO DE PAGO CONTADO")
                End If
            ElseIf RaTarjeta.Checked Then
                Dim CodMedioPago As String

                ' For card payments the method code is the CoTarjeta text passed through VCad. The
                ' same value is also passed in the argument position where cash payments pass
                ' _TPV_CodCaja.
                CodMedioPago = CoTarjeta.Text
                CodMedioPago = VCad(CodMedioPago)
                Call StrT.Doc.Fra.RegistrarCobro(CodFactura, Now, CodMedioPago, PtsVta, CodMedioPago, PtsCobrar, Now, ModGlobal._ST.Core.Empresa.Moneda)
            Else
                'PDTE
            End If

            DarMensaje("OK")

            ' Printing happens after the payment is recorded and before the stored total is
            ' checked.
            Call Imprimir(CodFactura)

            UltimaFra = CodFactura
            ' UltimoNumero keeps the last five characters of the invoice code. A code shorter than
            ' five characters throws, and the outer Catch handles it after the invoice has already
            ' been saved and printed.
            UltimoNumero = UltimaFra.Substring(UltimaFra.Length - 5)

            Dim Sql As String


            Dim Valores() As Object
            Dim TotalDivisa As Double


            ' The stored TOTAL_DIV must match the screen total to within 0.01. For example, 24.98
            ' stored against 25.00 shown triggers the warning. Neither warning stops the form from
            ' being locked afterwards.
            Sql = "SELECT TOTAL_DIV FROM " & TablaFraVCab & " WHERE COD_FACTURA='" & Replace(CodFactura, "'", "''") & "'"

            Valores = _Sesion.Db.DimeValorCampos(Sql)
            If Valores Is Nothing Then
                MsgBox("LA FACTURA NO SE HA GRABADO CORRECTAMENTE.!!!!!")
            Else
                TotalDivisa = _Sesion.Db.A_Double(Valores(0))
                If Math.Abs(TotalDivisa - CDbl(LImporteTotal.Text)) > 0.01 Then
                    MsgBox("LA FACTURA NO SE GRABO CORRECTAMENTE. COMPRUEBE IMPORTE EN EL TICKET.")
                End If
            End If

            LFactura.Text = CodFactura

            HayCambios = False
            FrCliente.Enabled = False
            FrCodigos.Enabled = False
            FrResumen.Enabled = False

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' When no format is given, the customer is read from the stored invoice header. The generic
    ''' customer gets _TPV_FmtImpresionGen and any other customer gets _TPV_FmtImpresion. If no
    ''' customer is found, nothing is printed.
    ''' </summary>
    Private Function Imprimir(ByVal CodFactura As String, Optional ByVal FmtImpresion As String = "") As Boolean
        Try


            Dim SQL As String
            Dim CodCliente As String


            If FmtImpresion = "" Then

                SQL = "SELECT COD_TERCERO FROM " & TablaFraVCab & " WHERE COD_FACTURA='" & Replace(CodFactura, "'", "''") & "'"
                CodCliente = _Sesion.Db.DimeValorCampo(SQL)
                If CodCliente <> "" Then
                    If CodCliente = _TPV_ClienteGenerico Then
                        FmtImpresion = _TPV_FmtImpresionGen
                    Else
                        FmtImpresion = _TPV_FmtImpresion
                    End If
                End If
            End If

            If FmtImpresion <> "" Then

                If ModGlobal._ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                    ' The report uses the chosen format and is filtered to this invoice code only,
                    ' with the quotes in the code doubled.
                    Dim Config As New ControlImpresion.ConfiguracionImpresion
                    Config.Formato = FmtImpresion
                    ModGlobal._ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Config, "C.COD_FACTURA='" & Replace(CodFactura, "'", "''") & "'", #1/1/1900#, False, Nothing, Nothing)
                Else
                End If
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills in the generic customer code and calls ColocarCliente to apply it, then moves focus to
    ''' the reference field so lines can be entered straight away.
    ''' </summary>
    Private Sub BGen_Click(sender As System.Object, e As System.EventArgs) Handles BGen.Click
        Try
            TCodigoCliente.Text = _TPV_ClienteGenerico
            Call ColocarCliente()
            TReferencia.Focus()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' The new-customer screen fills CodigoTercero by reference. The code field changes only when
    ''' the screen returns True and a code came back. ColocarCliente is not called here.
    ''' </summary>
    Private Sub BNuevoCliente_Click(sender As System.Object, e As System.EventArgs) Handles BNuevoCliente.Click
        Try

            Dim CodigoTercero As String
            CodigoTercero = ""

            If StrT.Datos.Terceros.PantallaNuevo("C", LTipoTercero.Text, CodigoTercero) Then
                If CodigoTercero <> "" Then
                    TCodigoCliente.Text = CodigoTercero
                End If
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BSalir_Click(sender As System.Object, e As System.EventArgs) Handles BSalir.Click
        Try

            Me.Close()
            Exit Sub

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

#Region "UNIDADES"

    Private Sub BUdMas_Click(sender As System.Object, e As System.EventArgs) Handles BUdMas.Click
        'SUMA UNA A LAS UNIDADES DE REFERENCIA SELECCIONADA
        Try

            ' Parses the units text and adds one, so "3" becomes "4".
            TUds.Text = Format(TUds.Text.A_Double + 1)
            TReferencia.Focus()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub BUdMenos_Click(sender As System.Object, e As System.EventArgs) Handles BUdMenos.Click
        'RESTA UNA A LAS UNIDADES DE REFERENCIA SELECCIONADA
        Try

            ' No lower limit is applied, so "0" becomes "-1".
            TUds.Text = Format(TUds.Text.A_Double - 1)
            TReferencia.Focus()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Enter in the amount-handed field only moves focus to the finish button and does not finish
    ''' the sale. Any error here is ignored.
    ''' </summary>
    Private Sub TEntregado_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TEntregado.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                BFinalizar.Focus()
                e.Handled = True
            End If

        Catch ex As Exception

        End Try


    End Sub

    Private Sub TEntregado_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TEntregado.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' The change is recalculated on every edit, so BFinalizar always checks the current value of
    ''' LCambio.
    ''' </summary>
    Private Sub TEntregado_TextChanged(sender As System.Object, e As System.EventArgs) Handles TEntregado.TextChanged
        Call CalculaCambio()

    End Sub


    ''' <summary>
    ''' Reads the first character as a command. "*" sets the units, "C" adds a line by quick article
    ''' code, and "?" searches for an article. It returns True when a command was handled. Empty
    ''' input, an unknown prefix or an unfinished search fall through to the Boolean default of
    ''' False.
    ''' </summary>
    Private Function ColocarUnidadesArticulo(ByVal Ref As String) As Boolean
        Try

            Dim Sql As String
            Dim CodigoArticulo As String

            If Ref = "" Then Return False

            Select Case Ref.Substring(0, 1)

                'CODIGO ARTICULO/REFERENCIA ENTRADA COMIENZA POR '*'
                Case "*"
                    'Seleccionan un articulo a traves del cod o de su referencia
                    'Indican UNIDADES
                    Ref = Ref.Substring(1)
                    ' "*3" sets the units to 3. "*0" or non-numeric text leaves the units
                    ' unchanged, but the reference is still cleared and True is returned.
                    If Ref.A_Double() <> 0 Then TUds.Text = Format(Ref)
                    TReferencia.Text = ""
                    Return True

                'CODIGO SUPER RAPIDO DE ARTICULO DE CONSEJERO
                Case "C"
                    Ref = Ref.Substring(1)
                    If Ref = "" Then Exit Select
                    ' The rest of the input is passed as an article code to NuevaLinea with the
                    ' current units. If that fails, the method falls through and returns False.
                    If NuevaLinea(Ref, TUds.Text.A_Double, False, 0, 0, 0, "", 0, "", "", "") Then
                        TReferencia.Text = ""
                        Return True
                    Else
                        Exit Select
                    End If

                'BUSQUEDA DE ARTICULO POR NOMBRE/REFERENCIA/CODIGO
                Case "?"

                    Ref = Ref.Substring(1)
                    If Ref = "" Then Exit Select


                    Dim Plantilla As String
                    Plantilla = ModGlobal._ST.Core.ParametroConfiguracion("TPV_PlantillaArt")

                    Dim SqlPlantillaArt As String
                    ' TPV_PlantillaArt, when set, is used as a LIKE pattern that limits which
                    ' article codes the search can return.
                    If Plantilla <> "" Then
                        SqlPlantillaArt = "AND COD_ARTICULO LIKE '" & Replace(Plantilla, "'", "''") & "'"
                    Else
                        SqlPlantillaArt = ""
                    End If

                    ' Matches unblocked articles whose name or code contains the text, sorted by
                    ' name. The picker returns the chosen code, or "" when nothing is selected.
                    Sql = "SELECT COD_ARTICULO,NOMBRE,TipoIvaVenta FROM ARTICULOS WHERE FECHA_BLOQUEO IS NULL AND (NOMBRE LIKE '%" & Replace(Ref, "'", "''") & "%' OR COD_ARTICULO LIKE '%" & Replace(Ref, "'", "''") & "%') " & SqlPlantillaArt & " ORDER BY NOMBRE"
                    CodigoArticulo = _Sesion.Db.WPantalla_SeleccionarUnDato(Sql, "SELECCIONE ARTICULO", "")

                    If CodigoArticulo <> "" Then

                        'Grabar Linea
                        Dim UnidadesAGrabar As Double
                        UnidadesAGrabar = TUds.Text.A_Double

                        ' With TPV_ConfirmarUds set, the user is asked for the units. If the
                        ' prompt returns False, the TUds value is kept.
                        If ModGlobal._ST.Core.ParametroConfiguracion("TPV_ConfirmarUds").A_Boolean Then
                            Dim UnidadesInput As String
                            UnidadesInput = TUds.Text
                            If StrInputBox("Uds:", UnidadesInput, True, False, "", False, False, True, False) Then
                                UnidadesAGrabar = UnidadesInput.A_Double
                            End If
                        End If

                        If NuevaLinea(CodigoArticulo, UnidadesAGrabar, False, 0, 0, 0, "", 0, "", "", "") Then
                            TReferencia.Text = ""
                            Return True
                        End If

                    End If

            End Select

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Function

    Private Sub TUds_Enter(sender As Object, e As System.EventArgs) Handles TUds.Enter
        ' Selecting all the text means the next keystrokes replace the units instead of adding to
        ' them.
        TUds.SelectAll()
    End Sub

    Private Sub TUds_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TUds.KeyDown

        Try
            ' Enter in the units field sends focus back to the reference field, ready for the next
            ' code.
            If e.KeyCode = Keys.Enter Then
                TReferencia.Focus()
                e.Handled = True

            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TUds_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TUds.KeyPress
        KeyPress_CorrigeComa(e)
    End Sub

    ''' <summary>
    ''' The button, the label and the menu item all share this handler to change the session user.
    ''' </summary>
    Private Sub BUsuario_Click(sender As Object, e As EventArgs) Handles BUsuario.Click, LUsuario.Click, MeUsuario.Click
        _Sesion.PantallaPreguntarUsuario(False)
    End Sub

    Private Sub TReferencia_Enter(sender As Object, e As System.EventArgs) Handles TReferencia.Enter
        TReferencia.SelectAll()
    End Sub

    Private Sub TReferencia_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TReferencia.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.Return

                    ' Enter hands the typed reference to Procesar. Exceptions raised there are
                    ' swallowed without a message.
                    Procesar(TReferencia.Text)

            End Select

        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class

End Namespace
