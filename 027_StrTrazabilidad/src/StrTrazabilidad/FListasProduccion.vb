' Lists for pig and cattle slaughter, traceability, process steps and pending orders, each a
' window built on FListaDatos. Each constructor adds its filter boxes with NuevoFiltro, and
' callers set the public z_ and stage fields before the list is filled. Each Preparar override
' supplies the query, either as Sql with its Valores in @p0, @p1 order or through Consulta with
' condition and value pairs. Windows that scan or assign a value write to the database first and
' then call Rellenar, so the new row appears in the list.
Namespace StrTrazabilidad
    ' Production and slaughter windows written in their plainest form on FListaDatos.

    ''' <summary>The daily summary of pig slaughter: animals and net kilos of each article and weight range on a day.</summary>
    Public Class FMatanzaPorcinoResumen
        Inherits FListaDatos
        Private ReadOnly TFecha As TextBox
        Public Sub New()
            Text = "Resumen de matanza"
            TFecha = NuevoFiltro("Fecha")
            ' The filter starts at today's short date, and Preparar also falls back to today when
            ' the box holds no valid date.
            TFecha.Text = Format(Today, "d")
        End Sub
        Protected Overrides Sub Preparar()
            ' The day becomes a half-open range, so rows with any time on that day are counted:
            ' for 5 March, FECHA >= 5 March 00:00 and < 6 March 00:00.
            Dim dia As Date = If(IsDate(TFecha.Text), CDate(TFecha.Text).Date, Today)
            ' There is one row per article and weight range. COUNT(ID) gives the animals, and the
            ' net is summed from NETO_MODIF.
            Sql = "SELECT COD_ARTICULO,RANGO,COUNT(ID) AS ANIMALES,SUM(NETO_MODIF) AS NETO,SUM(TARA) AS TARA FROM " & _ST.Core.Empresa.MatP.TablaMatanza &
                  " WHERE FECHA>=@p0 AND FECHA<@p1 GROUP BY COD_ARTICULO,RANGO ORDER BY COD_ARTICULO,RANGO"
            Valores = {dia, dia.AddDays(1)}
        End Sub
    End Class

    ''' <summary>The order of cattle slaughter by ear tags: each tag read gets the next slaughter order of the day.</summary>
    Public Class FMatVCrotales
        Inherits FListaDatos
        Private ReadOnly TCrotal As TextBox
        Public Sub New()
            Text = "Orden de sacrificio: lectura de crotales"
            TCrotal = NuevoFiltro("Crotal", 200)
            TCrotal.Font = New Font("Tahoma", 14)
            AddHandler TCrotal.KeyDown, Sub(s, e)
                                            ' Keys other than Enter, and a blank or
                                            ' whitespace-only tag, do nothing.
                                            If e.KeyCode <> Keys.Enter OrElse TCrotal.Text.Trim = "" Then Return
                                            Registrar(TCrotal.Text.Trim)
                                            ' The box is emptied so the next tag can be read at
                                            ' once, and the refill shows the new order at the top.
                                            TCrotal.Clear()
                                            Rellenar()
                                        End Sub
        End Sub
        Private Sub Registrar(crotal As String)
            ' The order is one more than the highest order given today. If today's maximum is 7,
            ' the tag gets 8.
            Dim orden = SL.__DB.__A_Integer(ConsultaValor(Db, "SELECT MAX(OrdenMatanza) FROM MV_PartidasLin WHERE FechaMatanza>=@p0 AND FechaMatanza<@p1", Today, Today.AddDays(1))) + 1
            ' Only lines without an order are updated, so reading a tag a second time changes
            ' nothing. Zero affected rows means the tag is unknown or already ordered.
            If EjecutarParam(Db, "UPDATE MV_PartidasLin SET OrdenMatanza=@p1,FechaMatanza=@p2 WHERE Crotal=@p0 AND OrdenMatanza IS NULL", crotal, orden, Today) = 0 Then
                MsgBox("Crotal no encontrado o ya sacrificado: " & crotal)
            End If
        End Sub
        Protected Overrides Sub Preparar()
            ' Descending order puts the last tag read first.
            Sql = "SELECT OrdenMatanza,Crotal,Id,Linea,FechaMatanza,Sexo,Raza FROM MV_PartidasLin WHERE FechaMatanza>=@p0 AND FechaMatanza<@p1 ORDER BY OrdenMatanza DESC"
            Valores = {Today, Today.AddDays(1)}
        End Sub
    End Class

    ''' <summary>The purchase prices of the animals of a cattle lot (MV_PartidasLin): a price per kilo given to the line chosen or to all.</summary>
    Public Class FMatVPrecios
        Inherits FListaDatos
        ''' <summary>
        ''' This is the lot shown and updated. It must be set before the list is filled, because
        ''' Preparar uses it for both the title and the query.
        ''' </summary>
        Public z_Id As Integer
        Public Sub New()
            Text = "Precios de la partida"
            Dim bPrecio As New Button With {.Text = "Asignar precio", .AutoSize = True}
            AddHandler bPrecio.Click, Sub() AsignarPrecio()
            Barra.Controls.Add(bPrecio)
        End Sub
        Private Sub AsignarPrecio()
            ' r is the selected row and may be Nothing when the list has no current row.
            Dim precio = "", r = FilaActual
            ' Cancelling the input box leaves the prices untouched.
            If Not SW.Util.StrInputBox("Precio por kilo", precio, True) Then Return
            ' With no current row, all lines are priced without asking. Otherwise Yes prices the
            ' whole lot and No prices only the row's line.
            Dim todas = r Is Nothing OrElse MsgBox("¿Asignar a todas las líneas? (No: sólo a la línea " & r("Linea").ToString & ")", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
            ' The amount is worked out in the database from the net weight: 250 kg at 3.2 gives
            ' 800. @p2 is added to the filter only for a single line, so the 0 passed with no row
            ' is never used.
            EjecutarParam(Db, "UPDATE MV_PartidasLin SET PrecioCompra=@p1,ImporteCompra=PesoNetoConOreo*@p1 WHERE Id=@p0" & If(todas, "", " AND Linea=@p2"),
                          z_Id, SL.__DB.__A_Double(precio), If(r Is Nothing, 0, r("Linea")))
            Rellenar()
        End Sub
        Protected Overrides Sub Preparar()
            Text = "Precios de la partida " & z_Id
            Sql = "SELECT Linea,Crotal,PesoNetoConOreo AS Peso,PrecioCompra,EsPrecioAlzado,ImporteCompra FROM MV_PartidasLin WHERE Id=@p0 ORDER BY Linea"
            Valores = {z_Id}
        End Sub
    End Class

    ''' <summary>
    ''' The traceability of the elements: those that match the lot, second lot, series, origin, ear tag, lot, part,
    ''' cutting and operator given, between two dates. An ID typed in its box gives that element's lot (a box shipped),
    ''' and each element shows the purchase document it was received on (supplier and note).
    ''' </summary>
    Public Class FTrazabilidad
        Inherits FListaDatos
        ''' <summary>
        ''' These filter values are set by the caller as text. The two dates are parsed in Preparar,
        ''' and any value that is not a date gives Nothing.
        ''' </summary>
        Public z_FechaDesde, z_FechaHasta, z_Lote, z_Lote2, z_SeriePr, z_IdOrigen, z_Crotal, z_PartidaT, z_Parte, z_Despiece, z_Operario As String
        Private ReadOnly TId, TLote As TextBox
        Public Sub New()
            Text = "Trazabilidad"
            TId = NuevoFiltro("ID", 160)
            TLote = NuevoFiltro("Lote")
        End Sub
        Protected Overrides Sub Preparar()
            ' The end date gets one more day and a strict <, so the whole end day is included: up
            ' to 10/03 means FECHA_PROD < 11/03. A typed lot takes the place of z_Lote. A typed ID
            ' lists every element sharing that element's lot. The LEFT JOIN keeps elements with no
            ' purchase document, and for those COALESCE shows an empty supplier and note.
            Consulta("SELECT E.ID,E.COD_ARTICULO,E.Lote,E.LOTE2,E.ID_INICIAL,E.Crotal,E.ParteOrigen,E.despiece,E.Origen,E.Destino,E.PESO_BRUTO,E.TARA,E.Cantidad,E.FECHA_PROD," &
                     "E.CodPedidoCompra,COALESCE(C.COD_TERCERO,'') AS Proveedor,COALESCE(C.REF_TERCERO,'') AS Albaran,E.COD_PEDIDO_VENTA" &
                     " FROM ELEM_RECEPCION E LEFT JOIN " & StrT.Doc.AlbC.Tabla() & " C ON C.COD_PEDIDO=E.CodPedidoCompra", "E.FECHA_PROD,E.ID",
                     ("E.FECHA_PROD>=?", If(IsDate(z_FechaDesde), CObj(CDate(z_FechaDesde)), Nothing)), ("E.FECHA_PROD<?", If(IsDate(z_FechaHasta), CObj(CDate(z_FechaHasta).AddDays(1)), Nothing)),
                     ("E.Lote=?", If(TLote.Text <> "", TLote.Text, z_Lote)), ("E.Lote=(SELECT Lote FROM ELEM_RECEPCION WHERE ID=?)", TId.Text.Trim),
                     ("E.LOTE2=?", z_Lote2), ("E.SERIE_PR=?", z_SeriePr), ("E.ID_INICIAL=?", z_IdOrigen), ("E.Crotal=?", z_Crotal),
                     ("E.PartidaT=?", z_PartidaT), ("E.ParteOrigen=?", z_Parte), ("E.despiece=?", z_Despiece), ("E.COD_PERSONAL=?", z_Operario))
        End Sub
    End Class

    ''' <summary>The raw material of a cutting part: each element scanned is assigned to the part (ParteDestino).</summary>
    Public Class FParteTrazabilidadId
        Inherits FListaDatos
        Public z_Parte As String = ""
        Private ReadOnly TId As TextBox
        Public Sub New()
            Text = "Trazabilidad del parte"
            TId = NuevoFiltro("ID", 200)
            AddHandler TId.KeyDown, Sub(s, e)
                                        If e.KeyCode <> Keys.Enter OrElse TId.Text.Trim = "" Then Return
                                        ' The assignment has no condition on the current
                                        ' ParteDestino, so an element already in another part
                                        ' moves to this one. Zero affected rows means the ID does
                                        ' not exist.
                                        If EjecutarParam(Db, "UPDATE ELEM_RECEPCION SET ParteDestino=@p1 WHERE ID=@p0", TId.Text.Trim, z_Parte) = 0 Then MsgBox("No existe el ID " & TId.Text)
                                        TId.Clear()
                                        Rellenar()
                                    End Sub
        End Sub
        Protected Overrides Sub Preparar()
            Text = "Trazabilidad del parte " & z_Parte
            Sql = "SELECT ID,COD_ARTICULO,Lote,PESO_BRUTO,TARA,Cantidad,FECHA_ENTRADA FROM ELEM_RECEPCION WHERE ParteDestino=@p0 ORDER BY ID"
            Valores = {z_Parte}
        End Sub
    End Class

    ''' <summary>The processes of the elements (TB_PROCESO_SEG): each element's steps with their location, user and weights.</summary>
    Public Class FProcesos
        Inherits FListaDatos
        ''' <summary>
        ''' When set, closing the window ends the whole program with End, after the base close
        ''' handling has run.
        ''' </summary>
        Public FinalizarAlCerrar As Boolean
        Public Etapa As String = ""
        Public Tipo_E_S As String = ""
        Private ReadOnly TId, TProceso As TextBox
        Public Sub New()
            Text = "Procesos"
            TId = NuevoFiltro("ID")
            TProceso = NuevoFiltro("Proceso")
        End Sub
        Protected Overrides Sub Preparar()
            ' The process box matches by prefix, so "CORTE" becomes "CORTE%". The list shows the
            ' newest steps first.
            Consulta("SELECT ID,Orden,PROCESO,UBICACION,USUARIO,EQUIPO,FECHA,TARA,BRUTO FROM TB_PROCESO_SEG", "FECHA DESC", ("ID=?", TId.Text), ("PROCESO LIKE ?", If(TProceso.Text = "", "", TProceso.Text & "%")))
        End Sub
        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            If FinalizarAlCerrar Then End
        End Sub
    End Class

    ''' <summary>Entry (E) or exit (S) of elements at a stage of a process: each element scanned records the step (Elemento.RegistrarProceso).</summary>
    Public Class FProcesoES
        Inherits FListaDatos
        Public FinalizarAlCerrar As Boolean
        Public Etapa As String = ""
        ''' <summary>
        ''' Entry is the default direction.
        ''' </summary>
        Public Tipo_E_S As String = "E"
        Private ReadOnly TId, TUbicacion As TextBox
        Public Sub New()
            TId = NuevoFiltro("ID", 200)
            TUbicacion = NuevoFiltro("Ubicación")
            TId.Font = New Font("Tahoma", 14)
            AddHandler TId.KeyDown, Sub(s, e)
                                        If e.KeyCode <> Keys.Enter OrElse TId.Text.Trim = "" Then Return
                                        ' The trimmed ID is recorded with the stage-direction
                                        ' process and the location typed.
                                        Elemento.RegistrarProceso(TId.Text.Trim, Proceso, TUbicacion.Text)
                                        TId.Clear()
                                        Rellenar()
                                    End Sub
        End Sub
        Private ReadOnly Property Proceso As String
            Get
                ' Stage "DESPIECE" with "S" gives "DESPIECE-S". Preparar filters by the same
                ' string, so the list shows exactly the steps being scanned.
                Return Etapa & "-" & Tipo_E_S
            End Get
        End Property
        Protected Overrides Sub Preparar()
            ' Any direction other than "S" is titled as an entry.
            Text = If(Tipo_E_S = "S", "Salida", "Entrada") & " de la etapa " & Etapa
            Sql = "SELECT ID,Orden,UBICACION,USUARIO,FECHA,TARA,BRUTO FROM TB_PROCESO_SEG WHERE PROCESO=@p0 AND FECHA>=@p1 ORDER BY FECHA DESC"
            ' Only steps dated from today's midnight onward are listed.
            Valores = {Proceso, Today}
        End Sub
        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            MyBase.OnFormClosed(e)
            If FinalizarAlCerrar Then End
        End Sub
    End Class

    ''' <summary>The pending sales orders by route, printed from the list.</summary>
    Public Class FImprimirPedidosPtes
        Inherits FListaDatos
        Private ReadOnly TRuta As TextBox
        Public Sub New()
            Text = "Pedidos pendientes por ruta"
            TRuta = NuevoFiltro("Ruta")
        End Sub
        Protected Overrides Sub Preparar()
            ' An order is pending while it has neither a cancellation date nor a closing date.
            ' Rows are grouped by route, then sorted by delivery date and order.
            Consulta("SELECT C.COD_RUTA,C.COD_PEDIDO,C.COD_TERCERO,C.COD_CENTRO,C.FECHA_ENTREGA FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C WHERE C.FECHA_ANULACION IS NULL AND C.FECHA_CIERRE IS NULL",
                     "C.COD_RUTA,C.FECHA_ENTREGA,C.COD_PEDIDO", ("C.COD_RUTA=?", TRuta.Text))
        End Sub
    End Class
End Namespace
