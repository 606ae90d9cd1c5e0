' Invoices the sales delivery notes listed in LALB below its two header lines. BFacturar_Click
' reads each note's header and builds a grouping key from it. When the key changes from the
' previous note's key, it closes the open invoice through CerrarFactura and writes a new header.
' Each note is then imported into the invoice that is open. After the loop it closes the last
' invoice, can print every invoice made, and empties LALB back to its headers before PonImporteFra
' and RellenaLista run. The remaining handlers only show, hide, enable or fill option boxes, or
' open a note.
Namespace StrTrazabilidad

    ' The handlers of FAlbVAgruparEnFra: invoicing the
    ' delivery notes of the lower list (one invoice per customer, centre, note or order number, or
    ' as each customer's billing type says), and the options that show or hide their boxes.
    Partial Friend Class FAlbVAgruparEnFra

        ''' <summary>Invoices the notes of LALB, grouped as the chosen option says; returns the invoice codes.</summary>
        Private Sub BFacturar_Click(sender As Object, e As EventArgs) Handles BFacturar.Click
            Try
                ' Items 0 and 1 are headers, so codes start at item 2. An item shorter than 20
                ' characters makes Substring throw, and the Catch at the end then stops the whole
                ' run before anything is written.
                Dim Albaranes As New List(Of String)
                For I As Integer = 2 To LALB.Items.Count - 1
                    Dim s As String = LALB.Items(I).ToString
                    Albaranes.Add(s.Substring(s.Length - 20).Trim)
                Next
                ' With an empty list nothing is asked or written.
                If Albaranes.Count = 0 Then MsgBox("No hay albaranes para facturar") : Exit Sub
                If MsgBox("¿Facturar " & Albaranes.Count & " albaranes?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

                ' Lines default to one per note line; any checked option replaces that, and a
                ' later check overrides an earlier one.
                Dim TipoLineas As Doc.Fra.LineasAlb = Doc.Fra.LineasAlb.UnaLineaPorLinea
                If OLineas_0.Checked Then TipoLineas = Doc.Fra.LineasAlb.UnaLineaPorAlbaran
                If OLineas_2.Checked Then TipoLineas = Doc.Fra.LineasAlb.UnaLineaPorConcepto
                If OLineas_3.Checked Then TipoLineas = Doc.Fra.LineasAlb.UnaLineaPorCentro

                Dim Facturas As New List(Of String)
                ' ClaveFra starts as Nothing and every key contains "|", so the first note found
                ' always opens an invoice.
                Dim CodFra As String = "", ClaveFra As String = Nothing
                Dim RefPed = "", RefAlb = "", NCT = "", NCC = "", NCS = "", PedOri = "", AlbOri = "", RegIva = ""
                For Each CodAlb In Albaranes
                    Dim D() As Object = _Sesion.Db.DimeValorCampos("SELECT COD_TERCERO,COD_CENTRO,TIPO_TERCERO,REF_PED_CLIENTE,DIVISA,CAMBIO_EUR,FECHA_ENTREGA,FECHA_CIERRE,DESCUENTO FROM " &
                                                                   _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodAlb))
                    ' A missing note is reported and skipped; the others are still invoiced.
                    If D Is Nothing Then MsgBox("Albarán no encontrado " & CodAlb) : Continue For
                    Dim CodT As String = D(0).ToString, CodC As String = D(1).ToString, TipoT As String = D(2).ToString
                    Dim Tipo As StrT.Datos.TiposFacturacion.TiposFra = StrT.Datos.TiposFacturacion.TiposFra.PorCliente
                    If OCliente_1.Checked Then Tipo = StrT.Datos.TiposFacturacion.TiposFra.PorCentro
                    If OCliente_2.Checked Then Tipo = StrT.Datos.TiposFacturacion.TiposFra.PorAlbaran
                    If OCliente_3.Checked Then Tipo = StrT.Datos.TiposFacturacion.TiposFra.PorNumeroPedido
                    If OClienteFicha.Checked Then Tipo = StrT.Datos.TiposFacturacion.DimeTipoFra(CodT)
                    ' Example: type "C", customer "000123", currency "EUR" and billing by centre
                    ' "01" give "C|000123|EUR|01". Billing by customer adds nothing after the
                    ' currency.
                    Dim Clave As String = TipoT & "|" & CodT & "|" & D(4).ToString
                    Select Case Tipo
                        Case StrT.Datos.TiposFacturacion.TiposFra.PorCentro : Clave &= "|" & CodC
                        Case StrT.Datos.TiposFacturacion.TiposFra.PorAlbaran : Clave &= "|" & CodAlb
                        Case StrT.Datos.TiposFacturacion.TiposFra.PorNumeroPedido : Clave &= "|" & D(3).ToString
                    End Select

                    Dim Fecha As Date
                    Select Case CoFechaFra.Text
                        Case "{FECHA_ENTREGA}" : Fecha = CDate(D(6))
                        Case "{FECHA_CIERRE}" : Fecha = CDate(D(7))
                        Case Else
                            If Not IsDate(CoFechaFra.Text) Then MsgBox("Fecha de factura incorrecta") : Exit For
                            Fecha = CDate(CoFechaFra.Text)
                    End Select

                    ' Only the previous note's key is compared. Notes of one customer separated by
                    ' another customer's note therefore get separate invoices, so the order of
                    ' LALB matters.
                    If Clave <> ClaveFra Then
                        If CodFra <> "" Then CerrarFactura(CodFra, RefPed, RefAlb, NCT, NCC, NCS, PedOri, AlbOri)
                        ' The typed number is given only to the first invoice; the later ones get
                        ' an empty number.
                        Dim Serie As String = TSerie.Text, Numero As String = If(Facturas.Count = 0, TNumero.Text, "")
                        RegIva = "" : RefPed = "" : RefAlb = "" : NCT = "" : NCC = "" : NCS = "" : PedOri = "" : AlbOri = ""
                        CodFra = Doc.Fra.GrabarCabecera(False, "F", Fecha, CoDelegacion.Text, Serie, CodT, CodC, TipoT, D(4).ToString,
                                                        SL.__DB.__A_Double(D(5)), ChDirCentro.Checked, "A", Numero, RegIva)
                        If CodFra = "" Then MsgBox("Error grabando cabecera al facturar albarán " & CodAlb) : Exit For
                        ClaveFra = Clave
                        Facturas.Add(CodFra)
                    End If
                    ' A note that fails is only reported, and the loop goes on with the same
                    ' invoice open.
                    If Not Doc.Fra.ImportarAlbV(CodFra, Fecha, CodAlb, ChDetalles.Checked, RegIva, D(4).ToString, SL.__DB.__A_Double(D(8)),
                                                RefPed, RefAlb, NCT, NCC, NCS, "", 0, PedOri, AlbOri, TipoLineas, ChDescripcionLineas.Checked,
                                                ChFechaEntrega.Checked, OFecha_0.Checked, ChRefCliente.Checked, ChRefPedido.Checked,
                                                ChKg.Checked, ChObsImp.Checked, OObs_0.Checked, ChOmitirEnvases.Checked) Then
                        MsgBox("Error facturando albarán " & CodAlb)
                    End If
                Next
                If CodFra <> "" Then CerrarFactura(CodFra, RefPed, RefAlb, NCT, NCC, NCS, PedOri, AlbOri)

                If ChImprimir.Checked Then
                    For Each F In Facturas
                        Doc.Fra.Imprimir(False, F, False)
                    Next
                End If
                ' Keeps the two header items, so PonImporteFra sums no notes and shows 0.
                While LALB.Items.Count > 2
                    LALB.Items.RemoveAt(2)
                End While
                PonImporteFra()
                RellenaLista()
                MsgBox("Facturas generadas: " & Facturas.Count & vbCrLf & String.Join(vbCrLf, Facturas))
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        ' Writes the references that all the invoice's notes share into its header, and its totals
        ' and pending collections, as GenerarFactura does for one note.
        Private Sub CerrarFactura(CodFra As String, RefPed As String, RefAlb As String, NCT As String, NCC As String, NCS As String, PedOri As String, AlbOri As String)
            ' Builds one UPDATE for the invoice header. IMP_P_VERDE_DIV is set to IMP_P_VERDE
            ' divided by CAMBIO_EUR, and each field in Campos takes the value at the same index in
            ' Valores, so both arrays must keep the same order and length.
            Dim T As String = TablaFraVCab
            Dim Campos() As String = {"REF_PEDIDO", "REF_ALBARAN", "NC_TERCERO", "NC_CENTRO", "NC_SECCION", "COD_PEDIDO_ORI", "ALBARAN_ORI"}
            Dim Valores() As String = {RefPed, RefAlb, NCT, NCC, NCS, PedOri, AlbOri}
            Dim s As String = "UPDATE " & T & " SET IMP_P_VERDE_DIV=IMP_P_VERDE/CAMBIO_EUR"
            For I As Integer = 0 To Campos.Length - 1
                ' FormateaValor formats each value for its column in table T, so the SQL text
                ' carries it as that column expects.
                s &= "," & Campos(I) & "=" & _Sesion.Db.Info.FormateaValor(T, Campos(I), Valores(I), True, True, Nothing, Nothing, 0)
            Next
            _Sesion.Db.EjecutarSql(s & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra), False)
            ' Totals are calculated first, and pending collections are updated only if Calcular
            ' returns True.
            If Doc.Fra.Calcular(False, CodFra, True) Then Doc.Fra.ActualizarCobrosPtes(False, CodFra, True)
        End Sub

        Private Sub BTipoTercero_Click(sender As Object, e As EventArgs) Handles BTipoTercero.Click
            _ST.Core.Empresa.TiposTercero.WinSeleccionar(TTipoTercero, True, "C")
        End Sub

        Private Sub ChCentroDado_CheckedChanged(sender As Object, e As EventArgs) Handles ChCentroDado.CheckedChanged
            TCentro.Visible = ChCentroDado.Checked
        End Sub

        Private Sub ChComprobarCampo_CheckedChanged(sender As Object, e As EventArgs) Handles ChComprobarCampo.CheckedChanged
            TCampo.Visible = ChComprobarCampo.Checked
        End Sub

        Private Sub ChFechaEntrega_CheckedChanged(sender As Object, e As EventArgs) Handles ChFechaEntrega.CheckedChanged
            FrFecha.Enabled = ChFechaEntrega.Checked
        End Sub

        Private Sub ChObsImp_CheckedChanged(sender As Object, e As EventArgs) Handles ChObsImp.CheckedChanged
            FrT.Enabled = ChObsImp.Checked
        End Sub

        ' The note under the mouse in the lower list, opened on its own screen.
        Private Sub LALB_DoubleClick(sender As Object, e As EventArgs) Handles LALB.DoubleClick
            Try
                ' Index 0 or 1 is a header and -1 means no selection, so neither opens a screen.
                If LALB.SelectedIndex < 2 Then Exit Sub
                Dim s As String = LALB.Items(LALB.SelectedIndex).ToString
                _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(s.Substring(s.Length - 20).Trim, Nothing)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

    End Class

End Namespace
