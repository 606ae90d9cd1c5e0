' Manages production-order lines and their numbered detail rows, where each row is keyed by
' OrdenProd, Plantilla, Fase, Linea and Detalle, and states run from 0 to 4. GenerarDetalle
' deletes a line's details and rebuilds them from parallel arrays, cloning later details from
' detail 1 and then re-adjusting its units. The AsignarLineaProduccion overloads set
' LineaProduccion either in bulk by a SQL filter joined to ARTICULOS or for one DataRow. The
' article's LINEA_PR is the default when no line is given. CambiarOrden moves one row within the
' Orden sequence shared by its order, template and phase, shifting the rows in between.
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion

            Partial Public Class __OrdenProdPt

                Inherits NorsaNia.__Maestro

                Public Enum Estados
                    Pendiente = 0
                    Asignado_OP = 1
                    Empezada = 2
                    Finalizada = 3
                    Anulada = 4
                End Enum

                ''' <summary>
                ''' Rebuilds the details of one order line from parallel arrays indexed like
                ''' Unidades, so CodArticulo and Observaciones need at least as many elements and
                ''' the optional arrays too when given. Entries with zero units are skipped, and a
                ''' zero total cancels the whole call before anything is deleted.
                ''' </summary>
                Public Function GenerarDetalle(OrdenProd As String, Plantilla As String,
                                    Fase As String, Linea As Integer, CodArticulo() As String, Unidades() As Decimal,
                                    Observaciones() As String,
                                    Optional destino() As String = Nothing,
                                    Optional codPedidos() As String = Nothing,
                                    Optional lineaPedido() As Integer = Nothing,
                                    Optional codCliente() As String = Nothing) As Boolean
                    Dim unidadesINI As Decimal
                    ' The total computed before the rebuild is compared with the new total, and
                    ' both it and unidadesINI are handed to AjustaUnidadesDetalle1 at the end.
                    Dim unidadesTotINI As Decimal = UnidadesTotales(OrdenProd, Plantilla, Fase, Linea, unidadesINI)
                    Dim unidadesTotNuevas As Decimal
                    Dim n As Integer
                    unidadesTotNuevas = 0
                    For n = 0 To Unidades.GetUpperBound(0)
                        unidadesTotNuevas += Unidades(n)
                    Next
                    If unidadesTotNuevas = 0 Then
                        MsgBox("No se han indicado unidades!!!")
                        Return False
                    End If
                    ' A differing total is allowed only if the user confirms. For example, 10
                    ' before and 8 now asks before continuing.
                    If unidadesTotNuevas <> unidadesTotINI Then
                        If MsgBox("Las unidades finales (" & Format(unidadesTotNuevas, "0.####") &
                                        ") son distintas a las unidades iniciales (" & Format(unidadesTotINI, "0.####") &
                                        ")." & vbCrLf & "¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                            Return False
                        End If
                    End If
                    ' Existing details are removed first. If removal fails, nothing is written and
                    ' False is returned.
                    If EliminarDetalle(OrdenProd, Plantilla, Fase, Linea, True) = False Then Return False
                    Dim claveLinea As String
                    Dim sql As String
                    claveLinea = OrdenProd & "," & Plantilla & "," & Fase & "," & Linea
                    ' The key has only four parts, so the generated " AND Detalle=NULL" fragment
                    ' is stripped to match every detail of the line.
                    Dim cond As String = Condicion(claveLinea, False)
                    cond = cond.Replace(" AND Detalle=NULL", "")
                    ' Sorting descending makes the first value the highest remaining Detalle. New
                    ' details are numbered after it, and an empty result starts numbering at 0.
                    sql = "SELECT Detalle FROM " & Tabla & " WHERE " & cond & " ORDER BY Detalle DESC"
                    Dim rst As String = _DB.DimeValorCampo(sql)
                    Dim detalle As Integer
                    If rst = "" Then detalle = 0 Else detalle = rst
                    Dim registros As Integer = Unidades.GetUpperBound(0)
                    ' Missing optional arrays are sized like Unidades so the same index works in
                    ' the loop. Their elements stay Nothing.
                    If destino Is Nothing Then ReDim destino(registros)
                    If codPedidos Is Nothing Then ReDim codPedidos(registros)
                    If lineaPedido Is Nothing Then ReDim lineaPedido(registros)
                    If codCliente Is Nothing Then ReDim codCliente(registros)
                    ' Trace with no remaining details and Unidades {5,0,3}: entry 0 becomes detail
                    ' 1 and is updated in place, entry 1 is skipped, and entry 2 clones ",1" into
                    ' ",2" before being updated. Detail 1 is therefore the template for all later
                    ' ones.
                    For n = 0 To registros
                        If Unidades(n) <> 0 Then
                            detalle += 1
                            Dim cond2 As String = claveLinea & "," & detalle.ToString
                            If detalle = 1 Then
                            Else
                                Clonar(claveLinea & ",1", cond2)
                            End If
                            Actualizar(cond2, {"CodArticulo", "Unidades", "Observaciones", "Destino", "CodPedido", "LineaPedido", "Cliente"},
                                                  {CodArticulo(n), Unidades(n), Observaciones(n), destino(n), codPedidos(n), lineaPedido(n),
                                                  codCliente(n)}, Nothing, "", False, False, True)
                        End If
                    Next
                    ' Runs only after every nonzero entry has been written.
                    AjustaUnidadesDetalle1(OrdenProd, Plantilla, Fase, Linea, unidadesTotINI, unidadesINI)
                    Return True
                End Function

                ''' <summary>
                ''' A blank lineaProduccion makes the SET use the joined column A.LINEA_PR instead
                ''' of a quoted literal. The filter is then narrowed to rows whose article has a
                ''' line and whose own line is still empty. The filter may use the aliases P and A.
                ''' It is wrapped in parentheses so an OR inside it cannot bypass the added
                ''' conditions. Returns the value from EjecutarSql, and a message is logged only
                ''' when it is above zero.
                ''' </summary>
                Public Function AsignarLineaProduccion(ByVal filtro As String, ByVal lineaProduccion As String,
                                           Optional ByVal fLog As SW.FListaMensajes = Nothing) As Integer
                    If lineaProduccion = "" Then
                        lineaProduccion = "A.LINEA_PR"
                        filtro = "(" & filtro & ") AND A.LINEA_PR IS NOT NULL AND P.LineaProduccion IS NULL"
                    Else
                        lineaProduccion = _DB.SQL.PonComillas(lineaProduccion)
                    End If
                    Dim sql As String
                    sql = "UPDATE " & Tabla & " SET LineaProduccion=" & lineaProduccion
                    sql &= " FROM " & Tabla & " P JOIN ARTICULOS A ON A.COD_ARTICULO=P.CodArticulo"
                    sql &= " WHERE " & filtro
                    Dim r As Integer = _DB.EjecutarSql(sql, False)
                    If fLog IsNot Nothing And r > 0 Then fLog.NuevaLinea("Linea prod. asignada a " & r & " registros")
                    Return r
                End Function

                ''' <summary>
                ''' Applies each article's default line to every row of one order that lacks a line.
                ''' An empty order code returns 0 without running SQL.
                ''' </summary>
                Public Function AsignarLineaProduccionDefecto(ByVal ordenProduccion As String,
                                           Optional ByVal fLog As SW.FListaMensajes = Nothing) As Integer
                    If ordenProduccion = "" Then Return 0

                    Dim filtro As String
                    filtro = "OrdenProd=" & _DB.SQL.PonComillas(ordenProduccion)
                    Return AsignarLineaProduccion(filtro, "", fLog)
                End Function

                ''' <summary>
                ''' Sets the line of the single detail row given by dr. Rows that already have an
                ''' OrdenTrabajo are refused; without a log this throws, and with one it logs and
                ''' returns False.
                ''' </summary>
                Public Function AsignarLineaProduccion(ByVal dr As DataRow, ByVal lineaProduccion As String,
                                           Optional ByVal fLog As SW.FListaMensajes = Nothing) As Boolean
                    Dim op As String = dr("OrdenProd").ToString
                    Dim pl As String = dr("Plantilla").ToString
                    Dim f As String = dr("Fase").ToString
                    Dim l As String = dr("Linea").ToString
                    Dim d As String = dr("Detalle").ToString
                    Dim ot As String = dr("OrdenTrabajo").ToString
                    If ot <> "" Then
                        Dim mensaje As String = "** No se puede asignar la línea de producción con la OT generada"
                        If fLog Is Nothing Then Throw New Exception(mensaje)
                        fLog.NuevaLinea(mensaje)
                        Return False
                    End If
                    If lineaProduccion <> "" Then
                        ' A value starting with "~" is treated like blank, so the article's
                        ' default line is used.
                        If lineaProduccion.Substring(0, 1) = "~" Then
                            lineaProduccion = ""
                        End If
                    End If
                    If lineaProduccion = "" Then
                        Dim codArt As String = dr("CodArticulo").ToString
                        lineaProduccion = _DB.DimeValorCampo("SELECT LINEA_PR FROM ARTICULOS WHERE COD_ARTICULO=" &
                                         _DB.SQL.PonComillas(codArt))
                        ' If the article has no default either, the call logs when possible and
                        ' returns False without updating.
                        If lineaProduccion = "" Then
                            If fLog IsNot Nothing Then fLog.NuevaLinea("El artículo " & codArt & " no tiene línea de producción por defecto")
                        End If
                    End If
                    If lineaProduccion <> "" Then
                        Dim cond As String
                        ' Five-part key order,template,phase,line,detail identifies exactly this
                        ' row for Actualizar.
                        cond = op & "," & pl & "," & f & "," & l & "," & d
                        Return Actualizar(cond, {"LineaProduccion"},
                                          {lineaProduccion}, Nothing, "", False, False, True)
                    End If
                    Return False
                End Function

                ''' <summary>
                ''' Moves one row to nuevoOrden, or one step when nuevoOrden is 0, among all rows
                ''' sharing its OrdenProd, Plantilla and Fase (cond2). Rows in between shift by one
                ''' to keep the sequence contiguous. A missing row or a non-numeric Orden returns
                ''' False.
                ''' </summary>
                Public Function CambiarOrden(codigo As String, reducirOrden As Boolean, nuevoOrden As Integer) As Boolean
                    Dim dr As DataRow = DataRow(codigo)
                    If dr Is Nothing Then Return False
                    If Not IsNumeric(dr("Orden")) Then Return False
                    Dim ordenActual As Integer = dr("Orden")
                    Dim ordenProd As String = dr("OrdenProd").ToString
                    Dim cond2 As String = "OrdenProd=" & _DB.SQL.PonComillas(ordenProd)
                    cond2 &= " AND Plantilla=" & _DB.SQL.PonComillas(dr("Plantilla").ToString)
                    cond2 &= " AND Fase=" & _DB.SQL.PonComillas(dr("Fase").ToString)
                    Dim cond As String = cond2 & " AND Linea=" & dr("Linea").ToString
                    cond &= " AND Detalle=" & dr("Detalle").ToString

                    Dim sql As String
                    If reducirOrden Then
                        ' Moving up from 5 with nuevoOrden 0 targets 4. Rows with Orden 4 (>=4,
                        ' <5) become 5, and this row then becomes 4.
                        If nuevoOrden = 0 Then nuevoOrden = ordenActual - 1
                        sql = "UPDATE " & Tabla & " SET Orden=Orden+1 WHERE " & cond2 & " AND Orden<" & ordenActual & " AND Orden>=" & nuevoOrden
                        _DB.EjecutarSql(sql, False)
                    Else
                        ' Moving down from 5 to 8 turns rows 6 to 8 into 5 to 7, and this row
                        ' becomes 8.
                        If nuevoOrden = 0 Then nuevoOrden = ordenActual + 1
                        sql = "UPDATE " & Tabla & " SET Orden=Orden-1 WHERE " & cond2 & " AND Orden>" & ordenActual & " AND Orden<=" & nuevoOrden
                        _DB.EjecutarSql(sql, False)
                    End If

                    sql = "UPDATE " & Tabla & " SET Orden=" & nuevoOrden & " WHERE " & cond
                    ' ComprobarOrden on the whole order runs only when the row's own update
                    ' reports success.
                    If _DB.EjecutarSql(sql, False) Then
                        ComprobarOrden(ordenProd, "")
                        Return True
                    Else
                        Return False
                    End If
                End Function

            End Class

        End Class
    End Class
End Class
