' Builds a list of goods requests in LV and sends each one over the KJ_BBDD connection that is
' opened on load. Lines come either from the article typed in by hand or from open order lines
' that match the filter fields. DimeCondicionPedidos builds the one WHERE condition that counting,
' listing and generating all use. Any change to a filter clears the counts and disables
' BGenerarOrdenes until PonPedidos counts again and finds both orders and lines. A line sent with
' no failures leaves LV, and its order line gets FECHA_ORDEN, which keeps it out of later runs
' unless ChIncluirRepes is checked.
Imports StrExtensiones

Namespace StrTrazabilidad
''' <summary>
''' Builds goods requests for the PELVODEX store, either from open order lines or by hand, keeps
''' them in LV and sends them one line at a time.
''' </summary>
Public Class FAlmacenKJOrders

    ''' <summary>
    ''' Connection handed to ConectarBBDD on load and then passed to every KJ_SolicitudMercancia
    ''' call made by EnviarLinea.
    ''' </summary>
    Private KJ_BBDD As sw.__DB

    Private Sub FAlmacenKJOrders_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            sw.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaDesde)
            sw.Form.Control.Text.EventoUsarFlechaParaFecha(TFechaHasta)

            ' Without the PELVODEX connection nothing can be sent, so the form closes.
            If StrTrazabilidad.StrT.Datos.Almacen.KJ.ConectarBBDD(KJ_BBDD) = False Then
                MsgBox("Error conectando con servidor de KJ")
                Me.Close()
                Exit Sub
            End If

            ' Both date filters start at the same day, so the first filter covers a single
            ' delivery date.
            TFechaDesde.Text = Format(_ST.Core.DimeFecha(False), "d")
            TFechaHasta.Text = Format(_ST.Core.DimeFecha(False), "d")

        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BArticulo_Click(sender As System.Object, e As System.EventArgs) Handles BArticulo.Click
        _ST.Core.Utilidades.Seleccionar(TArticulo, "COD_ALMACEN,DESCRIPCION", "TB_TIPO_MP", "COD_ALMACEN,DESCRIPCION",
                                        "COD_ALMACEN IS NOT NULL", "COD_ALMACEN", "Seleccione artículo", True, LArticulo, "")
    End Sub

    Private Sub TArticulo_LostFocus(sender As Object, e As System.EventArgs) Handles TArticulo.LostFocus
        Try
            LArticulo.Text = ""
            If TArticulo.Text <> "" Then
                ' Single quotes are doubled so the typed code stays inside the SQL literal.
                ' BColocarEnLista treats an empty LArticulo as an unknown article, so the label is
                ' cleared first.
                Dim Nombre As String = _Sesion.Db.DimeValorCampo("SELECT DESCRIPCION FROM TB_TIPO_MP WHERE COD_ALMACEN='" & Replace(TArticulo.Text, "'", "''") & "'")
                LArticulo.Text = Nombre
            End If
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Adds a hand-made line using the same twelve-column layout as BGenerarOrdenes: order, order
    ''' line, store code, description, units, kg, number of requests, work line, store-origin flag,
    ''' weighing-origin flag, activate flag, batch. The first two columns stay empty, so EnviarLinea
    ''' never stamps an order line for these lines.
    ''' </summary>
    Private Sub BColocarEnLista_Click(sender As System.Object, e As System.EventArgs) Handles BColocarEnLista.Click
        Try
            If LArticulo.Text = "" Then
                MsgBox("Artículo incorrecto")
                Exit Sub
            End If
            Dim LI As New ListViewItem
            LI.Text = ""
            LI.SubItems.Add("")
            LI.SubItems.Add(TArticulo.Text)
            LI.SubItems.Add(LArticulo.Text)
            LI.SubItems.Add(TUd.Text)
            LI.SubItems.Add(TKg.Text)
            LI.SubItems.Add(TNSolicitudes.Text)
            LI.SubItems.Add(TLinea.Text)
            ' CInt of a checked box gives -1 in VB, so Math.Abs turns the flag into "1", and an
            ' unchecked box gives "0".
            LI.SubItems.Add(Format(Math.Abs(CInt(ChAlmacen.Checked)), "")) 'El origen almacen
            LI.SubItems.Add(Format(Math.Abs(CInt(ChPesaje.Checked)), "")) 'El origen pesaje
            LI.SubItems.Add(Format(Math.Abs(CInt(ChActivar.Checked)), "")) 'Activar
            LI.SubItems.Add(TLote.Text)
            LV.Items.Add(LI)

            TArticulo.Text = ""
            LArticulo.Text = ""
            TUd.Text = ""
            TKg.Text = ""
            TNSolicitudes.Text = ""
            TLote.Text = ""
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEnviar_Click(sender As System.Object, e As System.EventArgs) Handles BEnviar.Click
        Try
            ' One variable is shared by every line in this click, so an order number kept from the
            ' first successful request can carry over to all later lines. A new click starts again
            ' from 0.
            Dim NumOrdenForzado As Integer = 0

            For Each I As ListViewItem In LV.Items
                EnviarLinea(I, NumOrdenForzado)
            Next
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Reads units, kg and request count back from the line's text columns by position. It splits
    ''' the amounts evenly across the requests and sends each one. The line is removed and its order
    ''' line stamped only when every request succeeded. NumOrdenForzado is ByRef so the calling loop
    ''' sees the order number that was kept.
    ''' </summary>
    Private Function EnviarLinea(ByVal LI As ListViewItem, Optional ByRef NumOrdenForzado As Integer = 0) As Boolean
        Try
            Dim NumPedido As String = LI.Text
            Dim NumLin As Integer = Extensiones.A_Integer(LI.SubItems(1).Text)

            ' CInt on a non-numeric or empty text throws, and the error goes to the Catch below
            ' without anything being sent.
            Dim NSol As Integer = CInt(LI.SubItems(6).Text)
            Dim Kg As Double = CDbl(LI.SubItems(5).Text)
            Dim Ud As Double = CDbl(LI.SubItems(4).Text)

            Dim HayError As Boolean = False  'para que cuando provoca un error NO borra la línea

            ' Two configuration switches read as integers. Any non-zero value turns a switch on.
            Dim PonerNumOrden As Boolean = Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("KJ_MantenerNumOrden")) <> 0
            Dim PonerNumOrdenL As Boolean = Extensiones.A_Integer(_ST.Core.ParametroConfiguracion("KJ_MantenerNumOrdenL")) <> 0

            ' With zero or a negative number of requests nothing is sent and the line stays in LV.
            If NSol > 0 Then
                ' Each request carries an equal share. For example, 30 kg and 6 units over NSol 3
                ' become three requests of 10 kg and 2 units each.
                Kg = Kg / NSol
                Ud = Ud / NSol

                For I As Integer = 1 To NSol
                    Dim NumOrden As Integer
                    If PonerNumOrdenL = True Then
                    Else
                        NumOrden = 0
                    End If

                    ' A number already kept from an earlier request in this batch replaces the
                    ' per-request value.
                    If NumOrdenForzado <> 0 Then NumOrden = NumOrdenForzado

                    If ModKJ.KJ_SolicitudMercancia(KJ_BBDD, LI.SubItems(2).Text, Ud, Kg, LI.SubItems(7).Text,
                            LI.SubItems(8).Text,
                            LI.SubItems(9).Text,
                            LI.SubItems(10).Text,
                            LI.SubItems(11).Text,
                            NumOrden) = True Then
                        ' When KJ_MantenerNumOrden is on, whatever NumOrden holds after the first
                        ' successful call becomes the forced number for the rest of the batch.
                        If NumOrdenForzado = 0 AndAlso PonerNumOrden = True Then NumOrdenForzado = NumOrden
                    Else
                        ' Failed requests only set the flag, and the loop keeps sending the
                        ' remaining requests. Requests that already went out are not undone, and
                        ' the line stays in LV.
                        HayError = True
                        MsgBox("Error enviando línea :" & LI.SubItems(2).Text)
                    End If
                Next
                If HayError = False Then
                    LI.Remove()

                    'Actualizo el momento de la orden de trabajo
                    If NumPedido <> "" And NumLin > 0 Then
                        If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET FECHA_ORDEN=" & _Sesion.Db.SQL.A_Fecha(Now, True) &
                                                  " WHERE COD_PEDIDO='" & Replace(NumPedido, "'", "''") & "' AND SIGES_NMLINEA=" & NumLin, False) = False Then
                            MsgBox("Error actualizando linea de pedido")
                        End If
                    End If
                End If
            End If

        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BBorrarSeleccion_Click(sender As System.Object, e As System.EventArgs) Handles BBorrarSeleccion.Click
        Try
            For Each I As ListViewItem In LV.SelectedItems
                I.Remove()
            Next
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEnviarSeleccion_Click(sender As System.Object, e As System.EventArgs) Handles BEnviarSeleccion.Click
        Try
            Dim NumOrdenForzado As Integer = 0

            For Each I As ListViewItem In LV.SelectedItems
                EnviarLinea(I, NumOrdenForzado)
            Next
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As System.Object, e As System.EventArgs) Handles BCerrar.Click
        Me.Close()
    End Sub

    Private Sub LNumeroPedidos_Click(sender As Object, e As System.EventArgs) Handles LNumeroPedidos.Click
        PonPedidos()
    End Sub

    ''' <summary>
    ''' Counts again only while LNumeroPedidos is empty. The filter TextChanged handler and
    ''' ChIncluirRepes clear it to force a fresh count.
    ''' </summary>
    Private Function PonPedidos() As Boolean
        Try
            If LNumeroPedidos.Text = "" Then
                BGenerarOrdenes.Enabled = False
                ' The condition always starts with the FECHA_CIERRE test, so it is empty only when
                ' building it raised an error.
                If DimeCondicionPedidos(False) = "" Then
                    MsgBox("Debe indicar la condición de filtro de pedidos.")
                    Exit Function
                End If
                Dim SQL As String = "SELECT COUNT(P.COD_PEDIDO) FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " P"
                SQL &= " WHERE " & DimeCondicionPedidos(False)
                LNumeroPedidos.Text = _Sesion.Db.DimeValorCampo(SQL)

                ' Counting COD_PEDIDO over the join of header, lines and articles gives the number
                ' of matching lines, not orders.
                SQL = "SELECT COUNT(P.COD_PEDIDO) FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " P," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
                SQL &= " WHERE " & DimeCondicionPedidos(True)
                LNumeroLineasPedido.Text = _Sesion.Db.DimeValorCampo(SQL)
                ' Generating is allowed only when both counts are above zero. Non-numeric counts
                ' convert to 0.
                If Extensiones.A_Integer(LNumeroPedidos.Text) > 0 And Extensiones.A_Integer(LNumeroLineasPedido.Text) > 0 Then
                    BGenerarOrdenes.Enabled = True
                End If
            End If
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds the WHERE text without the WHERE keyword. It covers unclosed orders, the chain,
    ''' customer, centre and customer-type filters, and the delivery-date range. With
    ''' PonerCondiLineas it adds the join to lines and articles, keeps only articles with
    ''' CH_ETI_CONTINUO=1, and leaves out lines that already have FECHA_ORDEN unless ChIncluirRepes
    ''' is checked. Callers must use the aliases P, L and A.
    ''' </summary>
    Private Function DimeCondicionPedidos(PonerCondiLineas As Boolean) As String
        Try
            Dim SQL As String = " FECHA_CIERRE IS NULL"
            SQL = SQL & _Sesion.Db.SQL.DimeFiltroSucesivo("P", "COD_CADENA", TCodCadena.Text, False, False, ";")
            SQL = SQL & _Sesion.Db.SQL.DimeFiltroSucesivo("P", "COD_TERCERO", TCodCliente.Text, False, False, ";")
            SQL = SQL & _Sesion.Db.SQL.DimeFiltroSucesivo("P", "COD_CENTRO", TCodCentro.Text, False, False, ";")
            SQL = SQL & _Sesion.Db.SQL.DimeFiltroSucesivo("P", "TIPO_TERCERO", TTipoTercero.Text, False, False, ";")

            SQL = SQL & _Sesion.Db.SQL.CondicionFechas("P.FECHA_ENTREGA", TFechaDesde.Text, TFechaHasta.Text, True, False)

            If PonerCondiLineas = True Then
                SQL &= " AND L.COD_PEDIDO=P.COD_PEDIDO AND A.COD_ARTICULO=L.COD_ARTICULO"
                SQL &= " AND A.CH_ETI_CONTINUO=1" 'Condición KJ

                If ChIncluirRepes.Checked Then
                Else
                    SQL &= " AND L.FECHA_ORDEN IS NULL"
                End If
            End If

            Return SQL
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Private Sub BCadena_Click(sender As System.Object, e As System.EventArgs) Handles BCadena.Click
        _ST.Core.Utilidades.Seleccionar(TCodCadena, "DISTINCT(COD_CADENA)", _ST.Core.Empresa.TablaTerceros, "", "", "", "Seleccione cadena",
            True, Nothing, "")
    End Sub

    Private Sub BCliente_Click(sender As System.Object, e As System.EventArgs) Handles BCliente.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCodCliente, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub

    Private Sub BCentro_Click(sender As System.Object, e As System.EventArgs) Handles BCentro.Click
        _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro(TCodCentro, TCodCliente.Text, TTipoTercero.Text, , True, True, "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
    End Sub

    Private Sub BFechaDesde_Click(sender As Object, e As System.EventArgs) Handles BFechaDesde.Click
        sw.Util.MostrarCalendario(TFechaDesde, "")
    End Sub

    Private Sub BFechaHasta_Click(sender As Object, e As System.EventArgs) Handles BFechaHasta.Click
        sw.Util.MostrarCalendario(TFechaHasta, "")
    End Sub

    Private Sub BTipoCliente_Click(sender As System.Object, e As System.EventArgs) Handles BTipoCliente.Click
        _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoTercero, True, "C", Nothing)
    End Sub

    Private Sub LNumeroLineasPedido_Click(sender As Object, e As System.EventArgs) Handles LNumeroLineasPedido.Click
        PonPedidos()
    End Sub

    ''' <summary>
    ''' Shared by every filter field. Any edit makes the shown counts stale, so they are cleared and
    ''' generation is blocked until PonPedidos runs again.
    ''' </summary>
    Private Sub TCodCadena_TextChanged(sender As Object, e As System.EventArgs) Handles TCodCadena.TextChanged, TCodCliente.TextChanged, TCodCentro.TextChanged, TTipoTercero.TextChanged, TFechaHasta.TextChanged, TFechaDesde.TextChanged
        LNumeroPedidos.Text = ""
        LNumeroLineasPedido.Text = ""
        BGenerarOrdenes.Enabled = False
    End Sub

    Private Sub BNumeroPedidos_Click(sender As System.Object, e As System.EventArgs) Handles BNumeroPedidos.Click
        Try
            Dim Condicion = DimeCondicionPedidos(False)
            ' Refreshes the counts before showing the list. An empty condition means an error was
            ' already reported, so nothing is shown.
            PonPedidos()
            If Condicion = "" Then Exit Sub
            Dim SQL As String = "SELECT P.COD_PEDIDO,P.FECHA_ENTREGA,P.COD_TERCERO,P.COD_CENTRO,P.TIPO_TERCERO,P.NOMBRE_TERCERO,P.NOMBRE_CENTRO"
            SQL &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " P"
            SQL = SQL & " WHERE " & Condicion
            SQL &= " ORDER BY P.TIPO_TERCERO,P.COD_TERCERO,P.COD_CENTRO,P.FECHA_ENTREGA"
            Dim F As New sw.FGrDatos
            F.MostrarLista(_Sesion.Db, SQL, "Lista de pedidos", True, False, True, True, True, Me.ParentForm)
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BNumeroLineas_Click(sender As System.Object, e As System.EventArgs) Handles BNumeroLineas.Click
        Try
            ' Uses the condition with the line join, so the list has one row per matching order
            ' line.
            Dim Condicion = DimeCondicionPedidos(True)
            PonPedidos()
            If Condicion = "" Then Exit Sub
            Dim SQL As String = "SELECT P.COD_PEDIDO,L.SIGES_NMLINEA AS LINEA,P.FECHA_ENTREGA,P.COD_TERCERO,P.COD_CENTRO,P.TIPO_TERCERO,P.NOMBRE_TERCERO,P.NOMBRE_CENTRO,L.COD_ARTICULO,L.CONCEPTO,L.UDS,L.PESO"
            SQL &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " P," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
            SQL = SQL & " WHERE " & Condicion
            SQL &= " ORDER BY P.TIPO_TERCERO,P.COD_TERCERO,P.COD_CENTRO,P.FECHA_ENTREGA"
            Dim F As New sw.FGrDatos
            F.MostrarLista(_Sesion.Db, SQL, "Lista de líneas de pedidos", True, False, True, True, True, Me.ParentForm)
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TTipoTercero_TextChanged(sender As System.Object, e As System.EventArgs) Handles TTipoTercero.TextChanged
        'Ninguna condición por ahora
    End Sub

    ''' <summary>
    ''' Adds one LV line for each matching order line, ordered by production line and position in
    ''' line. Articles without TIPO_MP are reported and skipped. The raw-material weight becomes
    ''' either a whole number of units or kg, depending on RaPorUd.
    ''' </summary>
    Private Sub BGenerarOrdenes_Click(sender As System.Object, e As System.EventArgs) Handles BGenerarOrdenes.Click
        Try
            Dim Condicion As String = DimeCondicionPedidos(True)
            If Condicion = "" Then Exit Sub

            Dim SQL As String = "SELECT P.COD_PEDIDO,L.SIGES_NMLINEA AS LINEA,L.COD_ARTICULO,A.NOMBRE,L.UDS,A.UDS_CAJA,A.PESO_MEDIO,A.UTIL_LIMPIEZA,A.TIPO_MP,A.LINEA_PR,A.ORDEN_LINEA,A.FORZAR_ORI_PESAJE,A.FORZAR_ORI_ALMACEN"
            SQL &= " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " P," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L,ARTICULOS A"
            SQL = SQL & " WHERE " & Condicion
            ' The order follows the article's production line and position, so lines for the same
            ' work line sit together in LV.
            SQL &= " ORDER BY A.LINEA_PR,A.ORDEN_LINEA,P.COD_PEDIDO,L.SIGES_NMLINEA"

            Dim DT As System.Data.DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
            If DT Is Nothing Then Exit Sub
            For Each FL As DataRow In DT.Rows
                Dim Uds As Double = _Sesion.Db.A_Double(FL("UDS"))
                Dim UnidadCaja As Integer = _Sesion.Db.A_Integer(FL("UDS_CAJA"))
                ' UDS holds whole boxes before the decimal point and loose units in tenths after
                ' it. For example, UDS 2.3 with 12 per box gives 2*12 + 3 = 27 units.
                Dim UdsTotales As Integer = CInt(Fix(Uds)) * UnidadCaja
                UdsTotales = UdsTotales + CInt((Uds - Fix(Uds)) * 10)

                ' The article weight is divided by the cleaning yield to give the raw material
                ' needed. For example, 27 units of 0.5 kg is 13.5 kg, and a yield of 0.9 gives 15
                ' kg. A yield of 0 leaves the weight unchanged.
                Dim Peso As Double = UdsTotales * _Sesion.Db.A_Double(FL("PESO_MEDIO"))
                Dim PUtil As Double = _Sesion.Db.A_Double(FL("UTIL_LIMPIEZA"))
                Dim PesoMateriaPrima As Double
                If PUtil = 0 Then 'POR SI EL USUARIO NO HA METIDO NADA O NO LO TIENE PARAMETRIZADO
                    PesoMateriaPrima = Peso
                Else
                    PesoMateriaPrima = Peso / PUtil
                End If

                If FL("TIPO_MP").ToString = "" Then
                    MsgBox("El artículo :" & FL("COD_ARTICULO").ToString & "-" & FL("NOMBRE").ToString & " NO TIENE MATERIA PRIMA ASOCIADA")
                Else
                    Dim LI As New ListViewItem
                    LI.Text = FL("COD_PEDIDO").ToString
                    LI.SubItems.Add(FL("LINEA").ToString)

                    Dim TipoMP As String
                    TipoMP = FL("TIPO_MP").ToString()
                    Dim PesoMedio As Double = 0
                    Dim Nombre As String = ""
                    SQL = "SELECT COD_ALMACEN,DESCRIPCION,PESO_MEDIO FROM TB_TIPO_MP WHERE TIPO_MP='" & Replace(TipoMP, "'", "''") & "'"
                    ' The article's TIPO_MP is swapped for the store code of that raw material. If
                    ' no row is found, the raw-material type itself is kept, with an empty
                    ' description and a mean weight of 0.
                    Dim V As Object() = _Sesion.Db.DimeValorCampos(SQL)
                    If V Is Nothing Then
                        MsgBox("Materia prima no encontrada:" & TipoMP)
                    Else
                        TipoMP = V(0).ToString
                        Nombre = V(1).ToString
                        PesoMedio = _Sesion.Db.A_Double(V(2)) 'Peso medio de materia prima
                    End If

                    LI.SubItems.Add(TipoMP)
                    LI.SubItems.Add(Nombre)

                    If RaPorUd.Checked = True Then
                        If PesoMedio = 0 Then
                            MsgBox("NO SE HA DEFINIDO EL PESO MEDIO DE :" & TipoMP & vbCrLf & "Supondré que son 15 kg....")
                            PesoMedio = 15
                        End If

                        ' The count is rounded by the "0" format. For example, 40 kg over 15 kg
                        ' gives 2.67, which becomes 3. A positive weight that rounds to 0 still
                        ' asks for 1 unit.
                        Uds = Extensiones.A_Integer(Format(PesoMateriaPrima / PesoMedio, "0"))
                        If Uds = 0 And PesoMateriaPrima > 0 Then Uds = 1

                        LI.SubItems.Add(Format(Uds, "")) 'UDS
                        LI.SubItems.Add("0") 'kg
                    Else
                        LI.SubItems.Add("0") 'UDS
                        LI.SubItems.Add(Format(PesoMateriaPrima, "")) 'kg
                    End If

                    LI.SubItems.Add("1") 'Nº solicitudes

                    Dim Linea As String = FL("LINEA_PR").ToString
                    Select Case Linea
                        Case "1", "2", "3", "4", "5", "6", "7", "8", "9"
                            Linea = StrDup(4, Linea)
                    End Select

                    LI.SubItems.Add(Linea) 'Linea de trabajo

                    ' The checkboxes set the defaults. A numeric FORZAR_ORI_ALMACEN or
                    ' FORZAR_ORI_PESAJE on the article replaces them. Math.Abs below turns the -1
                    ' of a checked box into 1.
                    Dim PesajeOrigen As Integer = CInt(ChPesaje.Checked)
                    Dim AlmacenOrigen As Integer = CInt(ChAlmacen.Checked)
                    If IsNumeric(FL("FORZAR_ORI_ALMACEN")) Then AlmacenOrigen = CInt(FL("FORZAR_ORI_ALMACEN"))
                    If IsNumeric(FL("FORZAR_ORI_PESAJE")) Then PesajeOrigen = CInt(FL("FORZAR_ORI_PESAJE"))

                    LI.SubItems.Add(Format(Math.Abs(AlmacenOrigen), "")) 'El origen almacen
                    LI.SubItems.Add(Format(Math.Abs(PesajeOrigen), "")) 'El origen pesaje
                    LI.SubItems.Add(Format(Math.Abs(CInt(ChActivar.Checked)), "")) 'Activar

                    ' The batch column stays empty for generated lines.
                    LI.SubItems.Add("")
                    LV.Items.Add(LI)
                End If
            Next
        Catch ex As System.Exception
            sw.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' This checkbox changes the line condition, so the counts are cleared and taken again at once.
    ''' </summary>
    Private Sub ChIncluirRepes_CheckedChanged(sender As Object, e As System.EventArgs) Handles ChIncluirRepes.CheckedChanged
        LNumeroPedidos.Text = ""
        PonPedidos()
    End Sub
End Class
End Namespace
