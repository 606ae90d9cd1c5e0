' Receives returned goods and turns them into abonos (return documents) against the sales delivery
' notes the goods were sold on. Element IDs come in through TId, a pasted list or a longer
' grouping ID that expands to its elements. ColocarId looks each one up and adds a row to LV,
' whose PEDIDO column (subitem 9) ties the row to its delivery note. GenerarAbonos then keeps
' picking a pending delivery note and calls GenerarAbono, which writes one header, adds a line per
' matching row, sends each element back to stock at the chosen location and removes those rows, so
' the list drains as abonos are produced.
Imports SW
Imports SL
Imports NorsaNia
Imports StrGeneradorArchivos
Imports DrameZa
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FDevolucion

    Private Sub FDevolucion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EncabezamientosLV()
        ' The abono series and the default return location both come from configuration
        ' parameters, so they are already filled when the user starts scanning; either can still
        ' be edited before generating.
        TSerie.Text = _ST.Core.ParametroConfiguracion("AlbVSerieDevolucion")
        TUbica.Text = _ST.Core.ParametroConfiguracion("UbicaDevolucion")
    End Sub

    ''' <summary>
    ''' Subitem indexes used elsewhere depend on this column order: 0 ID, 1 CLIENTE, 2 ARTICULO, 4
    ''' Nº, 5 UD, 6 KG, 7 PRECIO, 9 PEDIDO. Returns False, the Boolean default, if building the
    ''' columns throws.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean
        Try
            LV.Columns.Clear()
            LV.Columns.Add("", "ID", 130)
            LV.Columns.Add("", "CLIENTE", 120)
            LV.Columns.Add("", "ARTICULO", 100)
            LV.Columns.Add("", "DESCRIPCION", 180)
            LV.Columns.Add("Nº", 70, HorizontalAlignment.Right)
            LV.Columns.Add("UD", 70, HorizontalAlignment.Right)
            LV.Columns.Add("KG", 90, HorizontalAlignment.Right)
            LV.Columns.Add("PRECIO", 90, HorizontalAlignment.Right)
            LV.Columns.Add("IMPORTE", 120, HorizontalAlignment.Right)
            LV.Columns.Add("PEDIDO", 180)
            LV.Columns.Add("LINEA", 70, HorizontalAlignment.Right)

            ' LVR gets the same layout without the ID, PEDIDO and LINEA columns.
            LVR.Columns.Clear()
            LVR.Columns.Add("", "CLIENTE", 120)
            LVR.Columns.Add("", "ARTICULO", 100)
            LVR.Columns.Add("", "DESCRIPCION", 180)
            LVR.Columns.Add("Nº", 70, HorizontalAlignment.Right)
            LVR.Columns.Add("UD", 70, HorizontalAlignment.Right)
            LVR.Columns.Add("KG", 90, HorizontalAlignment.Right)
            LVR.Columns.Add("PRECIO", 90, HorizontalAlignment.Right)
            LVR.Columns.Add("IMPORTE", 120, HorizontalAlignment.Right)

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Function

    Private Sub BCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCerrar.Click
        Try
            ' Asks for confirmation only when scanned rows are still pending, because closing
            ' discards them without generating anything.
            If LV.Items.Count > 0 Then
                If MsgBox("¿Desea cancelar la recepción de la devolución?", vbYesNo) = vbNo Then Exit Sub
            End If

            Me.Close()

        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Function GenerarAbonos() As Boolean
        Try

            Dim Contador As Integer = 0
            Dim CodPedido As String
            Dim Existe As Boolean

            ' The loop ends when the list is empty, when no row qualifies (Existe stays False), or
            ' once more than 100 abonos have been generated, which caps a run at 101.
            While 1 = 1
                Existe = False
                If LV.Items.Count = 0 Then Exit While
                ' In this mode every row qualifies, so each pass takes the delivery note of the
                ' first row. GenerarAbono removes all rows with that note, so the next pass sees a
                ' new first row.
                If OCliente_0.Checked Then
                    Existe = True
                    CodPedido = LV.Items(0).SubItems(9).Text
                    If CodPedido <> "" Then
                        GenerarAbono(CodPedido)
                        Contador += 1
                    End If
                    ' GenerarAbono clears CodPedido through ByRef when it fails. Removing row 0
                    ' here stops the same failing row from being picked again on every pass.
                    If CodPedido = "" Then
                        MsgBox("LA PESADA '" & LV.Items(0).Text & "' NO ESTA EN NINGÚN ALBARÁN. LA QUITARE DE LA LISTA.")
                        LV.Items.RemoveAt(0)
                    End If
                Else
                    ' In the other mode only rows whose CLIENTE equals TCliente and that have a
                    ' delivery note are handled, one note per pass. When none is left, Existe
                    ' stays False and the outer loop stops.
                    For I As Integer = 0 To LV.Items.Count - 1
                        CodPedido = LV.Items(I).SubItems(9).Text
                        If LV.Items(I).SubItems(1).Text = TCliente.Text And CodPedido <> "" Then
                            Existe = True
                            GenerarAbono(CodPedido)
                            Contador += 1
                            If CodPedido = "" Then LV.Items.RemoveAt(I)
                            Exit For
                        End If
                    Next
                End If
                If Not Existe Then Exit While
                If Contador > 100 Then Exit While

            End While

            Return True
        Catch ex As Exception
            MostrarError(ex)
            Exit Try
        End Try
    End Function

    ''' <summary>
    ''' CodPedido is ByRef. It is set to "" when the delivery note cannot be found or the header
    ''' cannot be written, and callers read that as failure.
    ''' </summary>
    Private Function GenerarAbono(ByRef CodPedido As String) As Boolean
        Try

            Dim RbId As String
            Dim Id As String
            Dim CodTercero As String
            Dim CodUsuario As String = ""
            Dim Usuario As String = ""
            Dim Ubicacion As String

            ' Usuario and CodUsuario are passed in empty and are later given to GrabarCabecera, so
            ' the header is written with whatever values this lookup leaves in them.
            CodTercero = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedido, Usuario, CodUsuario)
            If CodTercero = "" Then
                MsgBox("Albarán no encontrado: " & CodPedido)
                CodPedido = ""
                Return False
            End If
            Dim CodTipoDoc As String = _ST.Core.Empresa.Docs.AlbV.DimeTipoAccion(CodPedido)
            RbId = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera(CodTipoDoc, CodTercero, CodUsuario, Now, Now, Usuario, _ST.Core.Empresa.Moneda)
            If RbId = "" Then
                MsgBox("ERROR GRABANDO CABECERA")
                CodPedido = ""
                Return False
            End If

            ' Elements go back either to a location named after the client code or to the location
            ' typed in TUbica. If that ends up empty, "DEV" is used.
            If OUbica_0.Checked Then
                Ubicacion = CodTercero
            Else
                Ubicacion = TUbica.Text
            End If

            If Ubicacion = "" Then Ubicacion = "DEV"
            If RbId <> "" Then

                For I As Integer = LV.Items.Count - 1 To 0 Step -1
                    Dim DRow As ListViewItem = LV.Items(I)
                    If DRow.SubItems(9).Text = CodPedido Then
                        Id = LV.Items(I).Text
                        Dim CodArticulo As String = DRow.SubItems(2).Text
                        ' Nº (subitem 4) goes in as units and UD (subitem 5) as bundles, matching
                        ' the order in which ColocarId fills them.
                        Dim Uds As Integer = DRow.SubItems(4).Text.A_Integer
                        Dim Bultos As Integer = DRow.SubItems(5).Text.A_Integer
                        Dim Kg As Double = DRow.SubItems(6).Text.A_Double
                        Dim Precio As Double = DRow.SubItems(7).Text.A_Double
                        Dim E As New Elemento
                        E.CargarDatos(Id)

                        _ST.Core.Empresa.Docs.AlbV.Lineas.Incrementar(RbId, CodArticulo, E.Logistica, True, Uds, Bultos, True, "", Precio)

                        ' Detaches the element from its sale by clearing the sales order, sale
                        ' date and client, and marks it as back in the warehouse before moving it
                        ' to Ubicacion.
                        Dim SQL As String = "UPDATE ELEM_RECEPCION SET Destino='Almacen',COD_PEDIDO_VENTA=NULL, FECHAVENTA=NULL,COD_CLIENTE=NULL WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                        _Sesion.Db.EjecutarSql(SQL)
                        _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(Id, Ubicacion)
                        LV.Items.RemoveAt(I)

                    End If
                    DRow = Nothing
                Next

                ' The abono is closed under the series in TSerie and then opened in its edit
                ' screen, so the user can review it before the next one is generated.
                _ST.Core.Empresa.Docs.AlbV.Cerrar(RbId, , , TSerie.Text)
                _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(RbId)
                Linfo.Text = "Generado abono " & RbId
                Linfo.Refresh()

                Return True
            End If

        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Private Sub TId_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TId.Enter
        TId.SelectAll()
    End Sub

    Private Sub BGenerarAbonos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGenerarAbonos.Click
        Try
            If LV.Items.Count > 0 Then
                GenerarAbonos()
            Else
                DarMensaje("De qué!")
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub

    Private Sub TId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TId.KeyDown
        Try
            Select Case e.KeyCode

                Case Keys.Enter
                    Dim Id As String = TId.Text
                    If Id <> "" Then
                        ' The box is cleared only when placing succeeds, so a rejected ID stays
                        ' visible for correction.
                        If ColocarId(Id) Then TId.Text = ""
                        Exit Select
                    End If

            End Select
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the ID is added, was already listed, or is a grouping ID. Returns False
    ''' when it is not found or when an exception is raised, since Exit Function leaves the Boolean
    ''' default.
    ''' </summary>
    Private Function ColocarId(ByVal Id As String) As Boolean
        Try
            Dim Campos As String
            Dim R() As Object

            If Id = "" Then Return True

            ' *************************************************************
            '   PARA ALBARANES
            ' *************************************************************
            If Id.Length > 15 Then
                Dim TRs As DataTable = _ST.Core.Empresa.ProduccionAgrupaciones.DimeElementos(Id)
                If Not TRs Is Nothing Then
                    Dim Correctos As Integer = 0
                    Dim Fallos As Integer = 0
                    For Each TR As DataRow In TRs.Rows
                        Dim xId As String = TR(0).ToString
                        If xId <> "" Then
                            If ColocarId(xId) Then
                                Correctos += 1
                            Else
                                Fallos += 1
                            End If
                        End If
                    Next
                    If Fallos = 0 Then Return True
                    MsgBox("Hubo " & Fallos & " fallos retornando mercancía devuelta.")
                End If
                Return True
            End If

            ' *************************************************************
            '  PARA ARTICULOS
            ' *************************************************************
            For I As Integer = 0 To LV.Items.Count - 1
                ' A duplicate scan counts as success, so the list never holds the same ID twice.
                If LV.Items(I).Text = Id Then
                    DarMensaje("Ya estaba")
                    Return True
                End If
            Next

            ' Both field lists return the same positions: 0 article, 1 order, 2 net weight (gross
            ' minus tare), 3 bundles, 4 client, 5 price, 6 article to show, 7 order line. The
            ' first list has a literal 0 at position 7, so the line lookup below runs only for the
            ' fallback source.
            Campos = "COD_ARTICULO,COD_PEDIDO,PESO_BRUTO-TARA,N_ELEM,COD_VENTA,PrecioVenta,ArticuloExp,0"
            R = Elemento.DimeDatos(Id, Campos, True)
            If R Is Nothing Then
                Campos = "COD_ARTICULO,COD_PEDIDO_VENTA,PESO_BRUTO-TARA,NUM_BULTOS,COD_CLIENTE,PrecioVenta,COD_ARTICULO,LIN_PEDIDO"
                R = Elemento.DimeDatarow(Id, Campos)?.ItemArray
            End If
            If R Is Nothing Then
                DarMensaje("No encontrado " & Id)
                Exit Function
            End If

            Dim LviA As New ListViewItem(Id)
            LviA.SubItems.Add(R(4).ToString)
            Dim CodPedido As String = R(1).ToString
            Dim CodArticulo As String = R(6).ToString
            Dim CodPedidoLin As Integer = _Sesion.Db.A_Integer(R(7))
            ' Only a nonzero order line triggers the line lookup. CodArticulo is then backed up
            ' with R(0) if it is still empty.
            If CodPedidoLin <> 0 Then
                StrT.Doc.AlbV.DimeDatosLinea(CodPedido, CodPedidoLin, CodArticulo)
            End If

            If CodArticulo = "" Then CodArticulo = R(0).ToString
            LviA.SubItems.Add(CodArticulo)
            LviA.SubItems.Add(_ST.Core.Empresa.Articulos.DimeNombre(CodArticulo))
            LviA.SubItems.Add("1") ' Uds 
            LviA.SubItems.Add(R(3).ToString) ' NºBultos
            LviA.SubItems.Add(Format(_Sesion.Db.A_Double(R(2)), _ST.Core.FormatoPeso))
            LviA.SubItems.Add(R(5).ToString)
            ' Importe is net weight times price. For example, 12.5 kg at 3 gives 37.5, formatted
            ' with Gl_FormatoEur.
            LviA.SubItems.Add(Format(_Sesion.Db.A_Double(R(2)) * _Sesion.Db.A_Double(R(5)), Gl_FormatoEur))
            LviA.SubItems.Add(CodPedido)
            LV.Items.Add(LviA)

            Return True
        Catch ex As Exception
            MostrarError(ex)
        End Try

    End Function

    Private Sub LV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged

    End Sub

    Private Sub TId_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TId.TextChanged

    End Sub


    Private Sub BIds_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BIds.Click
        Try
            Dim Ids As String = ""
            If StrInputBox("IDs", Ids) Then
                ' Normalises Windows line breaks to LF so one split handles both kinds of pasted
                ' text. Blank lines, including a trailing one, are skipped and not counted as
                ' failures.
                Ids = Ids.Replace(vbCrLf, vbLf)
                Dim Vector() As String = Ids.Split(vbLf)
                Dim Correctos As Integer = 0
                Dim Fallos As Integer = 0
                For Each Id As String In Vector
                    If Id <> "" Then
                        If ColocarId(Id) Then
                            Correctos += 1
                        Else
                            Fallos += 1
                        End If
                    End If
                Next
                Dim RS As String = Correctos & " registros procesados correctamente"
                If Fallos <> 0 Then RS = RS & vbCrLf & " *** " & Fallos.ToString & " FALLOS "
                MsgBox(RS)
            End If
        Catch ex As Exception
            MostrarError(ex)
        End Try
    End Sub
End Class
End Namespace
