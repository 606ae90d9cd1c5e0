' Handles the lifecycle actions for purchase delivery notes (albaranes de compra): printing, state
' checks, pricing, confirming, reverting to provisional, deleting, and opening their screens.
' Printing goes from ImprimeListaPesadas through ImprimeDocumento to the report engine, always
' filtered by header COD_PEDIDO. Conformar, Desconformar and Borrar each read the header state
' before touching rows. Conformar and Borrar update stock movements by balance outside their
' database transaction, then change header, line and related tables inside one
' begin/commit/rollback block. All methods catch their own exceptions and show them, so callers
' only ever see a Boolean; any path without an explicit Return yields False.
Imports CalriRia.StrT.Datos
Imports CalriRia.StrT
Imports DrameZa
Imports SW.Util
Imports SW.Form

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class AlbC
        ''' <summary>
        ''' Prints the weighing list for one note. The format code comes from the
        ''' AlbCFmtListaPesadas configuration parameter, but a non-empty Conf.Formato overrides it.
        ''' With neither set, it returns False, showing a message unless NoDarMensajes is set.
        ''' </summary>
        Friend Shared Function ImprimeListaPesadas(ByVal Id_AlbC As String,
                                     Optional Conf As ControlImpresion.ConfiguracionImpresion = Nothing,
                                     Optional NoDarMensajes As Boolean = False,
                                     Optional NoFinalizar As Boolean = False,
                                     Optional ByRef StrInf As ControlImpresion = Nothing) _
                                         As Boolean
            Try
                Dim Formato As String
                Formato = ModGlobal._ST.Core.ParametroConfiguracion("AlbCFmtListaPesadas")
                ' The caller's format wins over the configured default, so one call can print a
                ' different layout without changing configuration.
                If Conf.Formato <> "" Then Formato = Conf.Formato
                If Formato = "" Then
                    If Not NoDarMensajes Then
                        MsgBox("No se ha definido el formato de impresión. Parámetro: AlbCFmtListaPesadas")
                    End If
                Else
                    ' NoDarMensajes is left at its default here, so ImprimeDocumento may still
                    ' show its own messages.
                    Return Doc.AlbC.ImprimeDocumento(Id_AlbC, Formato, Conf, , NoFinalizar, StrInf)
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
        ''' <summary>
        ''' Writes CodFormato into Conf.Formato, changing the caller's configuration object, and
        ''' prints through the DX report engine. The record filter is C.COD_PEDIDO equal to the
        ''' quoted note code, so the report's query must alias the header table as C. An empty code
        ''' or format returns False, with a message unless NoDarMensajes is set.
        ''' </summary>
        Friend Shared Function ImprimeDocumento(ByVal Id_AlbC As String,
                                    ByVal CodFormato As String,
                                    ByVal Conf As ControlImpresion.ConfiguracionImpresion,
                                    Optional ByVal NoDarMensajes As Boolean = False,
                                    Optional ByVal NoFinalizarImpresion As Boolean = False,
                                    Optional ByRef StrInf As ControlImpresion = Nothing) _
                                         As Boolean
            Try
                If Id_AlbC = "" Then
                    If Not NoDarMensajes Then
                        MsgBox("No se ha indicado el código de pedido/albarán")
                    End If
                    Return False
                End If
                If CodFormato <> "" Then
                    Conf.Formato = CodFormato
                    ' The third optional argument is skipped. NoFinalizarImpresion and StrInf are
                    ' passed on so a caller can chain several prints into one job and keep the
                    ' print control afterwards.
                    Return _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(Conf, "C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(Id_AlbC), ,
                                                                               NoFinalizarImpresion, StrInf)
                Else
                    If Not NoDarMensajes Then
                        MsgBox("No ha definido código de impresión")
                    End If
                End If
            Catch ex As Exception
                ' With NoDarMensajes set, errors are swallowed silently and the result is False.
                If Not NoDarMensajes Then
                    MostrarError(ex, "")
                End If
            End Try
        End Function
        ''' <summary>
        ''' Treats a note as cancelled only when its header FECHA_ANULACION holds a valid date. In
        ''' that case the date is returned through RespFechaAnulacion. A missing header or a null or
        ''' non-date value gives False and leaves RespFechaAnulacion unchanged.
        ''' </summary>
        Public Shared Function EstaAnulado(ByVal CodPedido As String, Optional ByRef RespFechaAnulacion As Date = Nothing) As Boolean
            Try
                Dim SQL As String = "SELECT FECHA_ANULACION FROM TB_ALBC_CAB" &
                " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)

                Dim Matriz As Object()
                Matriz = _Sesion.Db.DimeValorCampos(SQL)
                If Not Matriz Is Nothing Then
                    If IsDate(Matriz(0)) Then
                        RespFechaAnulacion = Matriz(0)
                        Return True
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Reports whether the note is already referenced by a supplier invoice, through header
        ''' COD_FRA. That invoice code is returned in CodFra, for example "F-102" gives True, while
        ''' null or empty gives False. An unknown note shows a message and returns False with CodFra
        ''' untouched.
        ''' </summary>
        Public Shared Function EstaLiquidado(ByVal CodPedido As String, Optional ByRef CodFra As String = "") As Boolean
            Try
                Dim SQL As String

                SQL = "SELECT COD_FRA FROM TB_ALBC_CAB WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'"

                Dim m As Object
                m = _Sesion.Db.DimeValorCampos(SQL)

                If m Is Nothing Then
                    MsgBox("No encuentro el pedido de compra: " & CodPedido)
                    Exit Function
                Else
                    ' A database null turns into an empty string through ToString, so a null
                    ' COD_FRA counts as not invoiced.
                    CodFra = m(0).ToString
                    If CodFra = "" Then Return False
                    Return True
                End If

            Catch ex As Exception
                MostrarError(ex)

            End Try
        End Function
        ''' <summary>
        ''' Reprices every line of a note from the supplier's tariff, then recalculates the
        ''' document. Problems go to FLog rather than message boxes, except for the tariff-mismatch
        ''' question, which still prompts the user. It returns True only after a successful
        ''' recalculation.
        ''' </summary>
        Friend Shared Function AsignarPrecios(ByVal codPedido As String, FLog As SW.FListaMensajes) As Boolean
            Try
                ' Confirmed or invoiced notes are frozen. Every other state, including ones not
                ' listed, may be repriced.
                Select Case _ST.Core.Empresa.Docs.AlbC.DimeEstado(codPedido)
                    Case Datos.Docs.C.EstadoPedidoCompra.Conformado
                        FLog.NuevaLinea("El documento " & codPedido & " está conformado. No se puede modificar")
                        Return False
                    Case Datos.Docs.C.EstadoPedidoCompra.Facturado
                        FLog.NuevaLinea("El documento " & codPedido & " está facturado. No se puede modificar")
                        Return False
                End Select
                Dim dr As DataRow = DimeDataRow(codPedido, "FECHA_PEDIDO,FECHA_ENTREGA,COD_TERCERO,COD_CENTRO,TIPO_TERCERO,DIVISA,PROV_ORIGEN,Tarifa")
                Dim Fecha_Ped As String = Format(dr(0), "d")
                Dim Fecha_Ent As String = Format(dr(1), "d")
                ' The price date is chosen by the tariff module from the delivery and order dates.
                ' Both are passed as short-date strings.
                Dim fechaCalculo As String = _ST.Core.Empresa.Tarifas.DimeFechaCalculo(True, Fecha_Ent, Fecha_Ped)

                Dim CodTer As String = dr(2).ToString
                Dim CodCentro As String = dr(3).ToString
                Dim TipoTer As String = dr(4).ToString
                Dim Divisa As String = dr(5).ToString
                Dim provOrigen As String = dr(6).ToString
                Dim tarifaP As String = dr("Tarifa").ToString
                Dim TarifaCalculo As String

                ' The tariff starts as the one set for the supplier and centre. When
                ' AlbCTarifaProvOrigen is enabled, a non-empty tariff of the origin supplier
                ' replaces it.
                TarifaCalculo = _ST.Core.Empresa.Tarifas.DimeTarifa(True, TipoTer, CodTer, CodCentro)

                If provOrigen <> "" Then
                    If _ST.Core.ParametroConfiguracion("AlbCTarifaProvOrigen").A_Boolean Then
                        Dim Tar As String = Datos.Terceros.DimeTarifa(True, provOrigen)
                        If Tar <> "" Then TarifaCalculo = Tar
                    End If
                End If

                ' Precedence is: the calculated tariff unless the user keeps the document's own;
                ' the document tariff if nothing was calculated. For example, with document T1 and
                ' supplier T2 the user is asked, and answering No keeps T1. With an empty supplier
                ' tariff and document T1, T1 is used.
                If TarifaCalculo <> tarifaP And tarifaP <> "" AndAlso TarifaCalculo <> "" Then
                    If MsgBox("La tarifa del documento (" & tarifaP & ") es distinta a la del proveedor (" & TarifaCalculo & "). ¿Desea aplicar la tarifa del proveedor?", vbYesNo) = vbYes Then

                    Else
                        TarifaCalculo = tarifaP
                    End If
                Else
                    If TarifaCalculo = "" Then
                        TarifaCalculo = tarifaP
                    End If
                End If
                If TarifaCalculo = "" Then
                    FLog.NuevaLinea(codPedido & " TARIFA NO DEFINIDA")
                    Return False
                End If

                ' The header is updated only when the chosen tariff differs from the stored one,
                ' so later reprices read the same tariff.
                If tarifaP <> TarifaCalculo Then
                    _ST.Core.Empresa.Docs.AlbC.Actualizar(codPedido, {"Tarifa"}, {TarifaCalculo}, , , False, False, True)
                End If

                '*** Asignar precios a las lineas del albarán, siempre y cuando no tengan añadido un precio
                Dim SQL As String
                SQL = "SELECT L.NUM_LINEA,L.COD_ARTICULO,A.ESTADO,L.UD_REAL,L.KG_REAL,L.PRECIO_div"
                SQL = SQL & " FROM TB_ALBC_LIN L"
                SQL = SQL & " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                SQL = SQL & " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedido)
                Dim Dt As DataTable
                Dt = _Sesion.Db.DataTable(SQL)
                ' A note with no lines, or a failed query, exits with False and without calling
                ' Calcular.
                If Dt Is Nothing Then
                    Exit Function
                ElseIf Dt.Rows.Count = 0 Then
                    Exit Function
                End If
                Dim NumLin As Integer
                Dim CodArt As String
                Dim Estado As String
                Dim Ud, Kg, PrecioActual, PlTarifa As Double
                ' Each line is priced from its real units and kilos, the note's currency, the
                ' calculation date and the article state. A zero result from the tariff leaves the
                ' line's current price in place. A non-zero price that differs, for example 2.35
                ' against a stored 2.10, overwrites PRECIO_div for that line only.
                For Each row As DataRow In Dt.Rows
                    NumLin = _Sesion.Db.A_Integer(row(0))
                    CodArt = row(1).ToString
                    Estado = row(2).ToString
                    Ud = _Sesion.Db.A_Double(row(3))
                    Kg = _Sesion.Db.A_Double(row(4))
                    PrecioActual = _Sesion.Db.A_Double(row(5))

                    PlTarifa = _ST.Core.Empresa.Tarifas.DimePrecio(True, TarifaCalculo, CodArt, Ud, Kg, Divisa, fechaCalculo, False, Estado)
                    If PlTarifa <> 0 Then
                        If PlTarifa <> PrecioActual Then
                            SQL = "UPDATE TB_ALBC_LIN SET PRECIO_div=" & _Sesion.Db.SQL.A_Numero(PlTarifa)
                            SQL = SQL & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedido)
                            SQL = SQL & " AND NUM_LINEA=" & NumLin.ToString
                            _Sesion.Db.EjecutarSql(SQL)
                        End If
                    End If
                Next
                ' Totals are recalculated once, after all line prices are written.
                _ST.Core.Empresa.Docs.AlbC.Calcular(codPedido)
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Deletes a note with all its dependent rows. This requires the ALBC_BORRAR permission and
        ''' a state that is neither confirmed nor invoiced. If an invoice references the note, the
        ''' user must agree and then pass the administrator key. NoPreguntar skips only the final
        ''' confirmation, not these checks.
        ''' </summary>
        Public Shared Function Borrar(ByVal Codigo As String, Optional ByVal NoPreguntar As Boolean = False) _
                            As Boolean
            Try

                Dim CodFra As String = ""

                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ALBC_BORRAR") = False Then Exit Function


                Select Case _ST.Core.Empresa.Docs.AlbC.DimeEstado(Codigo)
                    Case Datos.Docs.C.EstadoPedidoCompra.Facturado,
                            Datos.Docs.C.EstadoPedidoCompra.Conformado
                        MsgBox("NO SE PUEDE BORRAR UN DOCUMENTO CONFORMADO O FACTURADO")
                        Exit Function
                End Select

                If Doc.AlbC.EstaLiquidado(Codigo, CodFra) Then
                    If MsgBox("La factura '" & CodFra & "' hace referencia a este documento. ¿Aun desea borrarlo?", vbYesNo) = vbNo Then
                        Exit Function
                    Else
                        If Not _ST.Core.ClaveAdministradorOK() Then
                            Exit Function
                        End If
                    End If
                End If

                Dim Decision As Boolean
                If NoPreguntar Then
                    Decision = True
                Else
                    If MsgBox("¿Está seguro de borrar el documento '" & Codigo & "'?", MsgBoxStyle.YesNo) = _
                                     MsgBoxResult.Yes Then
                        Decision = True
                    End If
                End If

                If Decision Then
                    ' Stock movements of type AC for this note are removed before the transaction
                    ' starts, so a rollback below does not restore them.
                    _ST.Core.Empresa.Almacen.PorSaldos.EliminarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC, Codigo)
                    Cursor.Current = Cursors.WaitCursor
                    _Sesion.Db.Transaccion("B")
                    Try

                        ' Child tables are cleared before the header: incidents of type S,
                        ' purchase expenses, the batch settlement link, summary lines and then
                        ' detail lines. The header delete is last, and its row count decides
                        ' between commit and rollback.
                        _Sesion.Db.EjecutarSql("DELETE FROM TB_INCIDEN WHERE ID='" & Replace(Codigo, "'", "''") & "' AND TIPO='S'")
                        If _Sesion.Db.EjecutarSql("DELETE FROM TB_GASTOS_COMPRAS WHERE COD_PEDIDO='" & Replace(Codigo, "'", "''") & "'") _
                                    <> 0 Then
                            DarMensaje("GASTOS BORRADOS")
                        End If

                        ' Batches settled against this code through FraCCanales get their purchase
                        ' settlement fields set back to null, so they can be settled again.
                        Dim SQL As String = "UPDATE MV_Partidas SET
                                                                TipoLiquidacionC=NULL
                                                                ,FECHALIQUIDACIONC=NULL
                                                                ,USUARIOLIQUIDACIONC=NULL
                                                                ,FraCCanales=NULL                                                   
                                                    WHERE FraCCanales=" & Codigo.SQL_EntreComillas("'")
                        _Sesion.Db.EjecutarSql(SQL)

                        _Sesion.Db.EjecutarSql("DELETE FROM TB_ALBC_RES WHERE COD_PEDIDO=" & Codigo.SQL_EntreComillas("'"))
                        _Sesion.Db.EjecutarSql("DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & Codigo.SQL_EntreComillas("'"))

                        ' Zero rows deleted from the header means the note did not exist at that
                        ' point. Everything done inside the transaction is rolled back, and False
                        ' is returned.
                        If _Sesion.Db.EjecutarSql("DELETE FROM TB_ALBC_CAB WHERE COD_PEDIDO=" & Codigo.SQL_EntreComillas("'")) _
                                    <> 0 Then
                            DarMensaje("Borrado")
                            _Sesion.Db.Transaccion("C")
                            _ST.Log.Registrar("ALB COMPRA", Codigo, "BORRAR", _ST.Usuario)
                            Return True
                        Else
                            _Sesion.Db.Transaccion("R")
                            MsgBox("No pude borrar " & Codigo)
                            Return False
                        End If

                    Catch ex As Exception
                        _Sesion.Db.Transaccion("R")
                        MsgBox("Error borrando" & vbCrLf & ex.ToString)
                    End Try
                End If
            Catch ex As Exception
                MostrarError(ex)
            Finally
                ' The wait cursor is reset here so it is restored on every exit path, including
                ' early exits before it was set.
                Cursor.Current = Cursors.Default
            End Try
        End Function
        ''' <summary>
        ''' Returns a note to provisional by setting ESTADO to 'P'. The target table comes from
        ''' Tabla for the confirmed state, with EsBackup passed on so backup data can be handled. It
        ''' uses the same ALBC_BORRAR permission as deletion. Stock movements registered during
        ''' Conformar are not removed here.
        ''' </summary>
        Public Shared Function Desconformar(ByVal CodPedido As String, Optional ByVal Preguntar As Boolean = False, Optional EsBackup As Boolean = False) As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ALBC_BORRAR") = False Then Exit Function
                If Preguntar Then
                    If MsgBox("¿Desea pasar el albarán a PROVISIONAL?", vbYesNo) = MsgBoxResult.No Then Exit Function
                End If
                Dim TablaP As String = Tabla(Datos.Docs.C.EstadoPedidoCompra.Conformado, EsBackup)
                Dim SQL As String = "UPDATE " & TablaP & " SET ESTADO='P' WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'"

                ' No affected rows means the code was not found in that table. That shows an error
                ' and returns False.
                If _Sesion.Db.EjecutarSql(SQL) <> 0 Then
                    Return True
                Else
                    MsgBox("Error pasando a provisional")
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Moves a provisional note, or one with an empty state, to confirmed ('C'). Checks run in
        ''' a fixed order: supplier note number present, line prices, unmarked quantities, zero
        ''' quantities, then a closing date. Only after all of them pass are stock movements
        ''' registered and the header updated in a transaction. Notes that are already confirmed or
        ''' invoiced, or in any other state, only produce a message and return False.
        ''' </summary>
        Public Shared Function Conformar(ByVal CodPedido As String) As Boolean
            Try
                Dim Estado, Tercero, SQL As String
                Dim refTercero As String

                SQL = "SELECT ESTADO,COD_TERCERO,REF_TERCERO FROM TB_ALBC_CAB WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'"

                Dim m As Object
                m = _Sesion.Db.DimeValorCampos(SQL)

                If m Is Nothing Then Exit Function

                Estado = m(0).ToString
                Tercero = m(1).ToString
                refTercero = m(2).ToString

                ' A confirmed note must carry the supplier's own note number in REF_TERCERO.
                If refTercero = "" Then
                    MsgBox("Falta el nº de albarán")
                    Exit Function
                End If

                Select Case Estado
                    Case Datos.Docs.C.EstadoPedidoCompra.Conformado
                        MsgBox("El pedido " & CodPedido & " ya estaba conformado")
                    Case Datos.Docs.C.EstadoPedidoCompra.Facturado

                        MsgBox("El pedido " & CodPedido & " ya estaba facturado")

                    Case Datos.Docs.C.EstadoPedidoCompra.Provisional, ""

                        ' Lines with a zero or null price block confirmation only if the user
                        ' answers Yes. Articles flagged EsEnvase are excluded from this check, so
                        ' a zero price is accepted for them.
                        SQL = "SELECT L.NUM_LINEA FROM TB_ALBC_LIN L JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO WHERE (L.PRECIO_DIV=0 OR L.PRECIO_DIV IS NULL) AND COALESCE(A.EsEnvase,0)=0 AND L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)

                        m = _Sesion.Db.DimeValorCampos(SQL)

                        If Not m Is Nothing Then
                            If MsgBox("¿Cancelo la conformación? Hay precios igual a cero", MsgBoxStyle.YesNo) = _
                            MsgBoxResult.Yes Then
                                Exit Function
                            End If
                        End If
                        ' A line whose units and kilos are both null has not been weighed, so
                        ' confirmation stops. Entering an explicit zero lets the line through this
                        ' check; it then reaches the next question instead.
                        SQL = "SELECT NUM_LINEA FROM TB_ALBC_LIN WHERE UD_REAL IS NULL AND KG_REAL IS NULL AND COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'"
                        Dim m2 As Object
                        m2 = _Sesion.Db.DimeValorCampos(SQL)
                        If Not m2 Is Nothing Then
                            MsgBox("Hay líneas pendientes de marcar ud y kg" & vbCrLf &
                                   CodPedido & "    línea: " & m2(0).ToString & vbCrLf &
                                   "(Marque un CERO en caso de que desee conformarlas a cero)"
                                   )
                            Exit Function
                        End If

                        ' Lines where both quantities are null or zero, such as UD_REAL 0 and
                        ' KG_REAL null, only trigger a question. Answering No confirms them at
                        ' zero.
                        SQL = "SELECT NUM_LINEA FROM TB_ALBC_LIN WHERE (UD_REAL IS NULL OR UD_REAL=0) AND (KG_REAL IS NULL OR KG_REAL=0) AND COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'"

                        m = _Sesion.Db.DimeValorCampos(SQL)

                        If Not m Is Nothing Then
                            If MsgBox("¿Cancelo la conformación? Hay líneas a peso cero", MsgBoxStyle.YesNo) = _
                            MsgBoxResult.Yes Then
                                Exit Function
                            End If
                        End If

                        SQL = "SELECT FECHA_CIERRE FROM TB_ALBC_CAB WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'"
                        m = _Sesion.Db.DimeValorCampos(SQL)
                        If m Is Nothing Then
                            MsgBox("NO ENCUENTRO " & CodPedido)
                            Exit Function
                        End If
                        ' A note must be closed first: FECHA_CIERRE has to hold a date.
                        If Not IsDate(m(0)) Then
                            MsgBox("NO PUEDO CONFORMAR EL ALBARAN " & CodPedido & "', NO ESTA CERRADO")
                            Exit Function
                        End If

                        ' Stock movements are registered before the transaction. A failed header
                        ' update afterwards rolls back only the database changes made inside it.
                        _ST.Core.Empresa.Almacen.PorSaldos.RegistrarMovimientos(CalriRia.__Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC, CodPedido)

                        _Sesion.Db.Transaccion("B")
                        Try
                            If _Sesion.Db.EjecutarSql("UPDATE TB_ALBC_CAB SET ESTADO='C',FECHA_CONFORM=" & _Sesion.Db.SQL.A_Fecha(Now) &
                                                      ",CONFORMADO_POR='" & Replace(_ST.Usuario, "'", "''") &
                                                      "' WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'") <> 0 Then

                                ' The parameter is read as an integer and used as a condition, so
                                ' any non-zero value marks this order's reception elements as
                                ' finished within the same transaction.
                                If _ST.Core.ParametroConfiguracion("AlbCFinalizarAlConf").A_Integer Then
                                    SQL = "UPDATE ELEM_RECEPCION SET CH_FINALIZADO=1 WHERE CodPedidoCompra='" & Replace(CodPedido, "'", "''") & "'"
                                    _Sesion.Db.EjecutarSql(SQL)
                                End If

                                _Sesion.Db.Transaccion("C")
                                ' Detail prices are updated after the commit, so a failure there
                                ' does not undo the confirmation; it is reported by the outer
                                ' handler and the function returns False.
                                _ST.Core.Empresa.Docs.AlbC.ActualizarPreciosDetalle(CodPedido, 0)

                                Return True
                            Else
                                _Sesion.Db.Transaccion("R")
                            End If

                        Catch ex As Exception
                            _Sesion.Db.Transaccion("R")
                            MsgBox("Error CONFORMANDO")
                        End Try
                    Case Else
                        MsgBox("Pedido " & CodPedido & " Estado=" & Estado)

                End Select


            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Opens the reception screen modally when the user has ACCESS_COMPRAS. There is no Return,
        ''' so the result is always False.
        ''' </summary>
        Public Shared Function PantallaRecepcion() As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_COMPRAS") Then
                    Dim frm As New FRecepcionar
                    frm.ShowDialog()
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Opens the note list, preset with Iniciar_P_A and a supplier code filter. Without a
        ''' parent window it runs modally. With a parent it opens as an MDI child tagged ALBC_LISTA,
        ''' and only if no child with that tag is loaded yet; otherwise the new form is discarded
        ''' without being shown. True is returned whenever the permission check passes, whether or
        ''' not a window opened.
        ''' </summary>
        Public Shared Function PantallaLista(ByVal VentanaPadre As Form, ByVal Iniciar_P_A As String,
                                        Optional ByVal CodTercero As String = "") As Boolean

            Try

                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ALBC_LISTA") Then

                    Dim frm As New FAlbCLista
                    frm._Iniciar_P_A = Iniciar_P_A
                    frm.TTercero.Text = CodTercero
                    If VentanaPadre Is Nothing Then
                        frm.ShowDialog()
                    Else
                        If Not SW.Form.MDI.EstaCargado(VentanaPadre, "ALBC_LISTA") Then
                            frm.Tag = "ALBC_LISTA"
                            frm.MdiParent = VentanaPadre
                            frm.Show()
                        End If
                    End If
                    Return True
                End If
            Catch ex As Exception
                MostrarError(ex)

            End Try
        End Function
    End Class
End Class
End Namespace
