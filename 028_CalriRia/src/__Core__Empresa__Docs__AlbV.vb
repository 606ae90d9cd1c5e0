' Runs operations on an order's sales document tables: header, lines, summary and incidences, all
' keyed by COD_PEDIDO. It moves a production element between order lines, unassigns IDs (recursing
' into grouped units), ships lists of IDs after checking them, opens raw record editing, and picks
' lines or order codes through dialogs. Every method uses the inherited _core and _DB objects.
' Each calls a sibling or the many-argument ExpedicionPorId overload: the bulk shipping method can
' call PreguntarCodPedido for its order code. DesasignarId and EditarRegistros call Calcula after
' their changes so the order's totals are rebuilt.
Imports NorsaNia
Imports SW
Imports DorraLor
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits __Maestro

                ''' <summary>
                ''' Moves one element's units and net kilos from the order line it is on to
                ''' LineaDestino. It updates both lines' served amounts and the element's line and
                ''' sale price in one transaction. Returns True on success or when the element is
                ''' already on that line, and False after showing a message otherwise.
                ''' </summary>
                Public Function CambiarLineaElemento(CodPedido As String, Id As String, LineaDestino As Integer) As Boolean
                    Try
                        If LineaDestino <= 0 Then Return False
                        ' The origin line comes from the element's own LIN_PEDIDO field, so an
                        ' element with no line (0 or empty) cannot be moved and the user is told.
                        Dim LineaOrigen As Integer = _core.Empresa.ProduccionElementos.ValorCampo_s(Id, "LIN_PEDIDO").A_Integer
                        If LineaOrigen <= 0 Then
                            MsgBox("El elemento " & Id & " no tiene la línea correctamente asignada")
                            Return False
                        End If
                        If LineaOrigen = LineaDestino Then Return True

                        ' Both filters share the order code and differ only in SIGES_NMLINEA, so
                        ' each SELECT and UPDATE touches just the one line record.
                        Dim WhereOrigen As String = "COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND SIGES_NMLINEA=" & LineaOrigen
                        Dim WhereDestino As String = "COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND SIGES_NMLINEA=" & LineaDestino
                        Dim Ss As String = "SELECT UD_REAL,KG_REAL FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE " & WhereOrigen
                        Dim Valores As Object() = _DB.DimeValorCampos(Ss)
                        If Valores Is Nothing Then
                            MsgBox("Línea origen no encontrada " & LineaOrigen.ToString)
                            Return False
                        End If
                        Dim U1 As Double = _DB.A_Double(Valores(0))
                        Dim K1 As Double = _DB.A_Double(Valores(1))
                        Ss = "SELECT UD_REAL,KG_REAL,PRECIO_EUR FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE " & WhereDestino
                        Valores = _DB.DimeValorCampos(Ss)
                        If Valores Is Nothing Then
                            MsgBox("Línea destino no encontrada " & LineaDestino.ToString)
                            Return False
                        End If
                        Dim U2 As Double = _DB.A_Double(Valores(0))
                        Dim K2 As Double = _DB.A_Double(Valores(1))
                        Dim PRECIO_EUR As Double = _DB.A_Double(Valores(2))

                        Valores = _core.Empresa.ProduccionElementos.ValorCampos(Id, "TARA,PESO_BRUTO,NUM_BULTOS")
                        If Valores Is Nothing Then
                            MsgBox("Elemento no encontrado " & Id)
                            Return False
                        End If
                        ' Net kilos are PESO_BRUTO minus TARA. Example: gross 32, tare 2 and 3
                        ' packages give 30 kg and 3 units. An origin line of 10 ud and 100 kg
                        ' becomes 7 ud and 70 kg, and a destination of 5 ud and 50 kg becomes 8 ud
                        ' and 80 kg.
                        Dim ElementoKG As Double = _DB.A_Double(Valores(1)) - _DB.A_Double(Valores(0))
                        Dim ElementoUD As Double = _DB.A_Double(Valores(2))
                        ' Origin units are clamped at zero, so removing 12 units from a line with
                        ' 10 leaves 0, while the destination still gains 12. Kilos are not clamped
                        ' and can go negative.
                        U1 = Math.Max(U1 - ElementoUD, 0)
                        U2 += ElementoUD
                        K1 -= ElementoKG
                        K2 += ElementoKG

                        ' ConError decides the Finally branch: the three updates are committed
                        ' together only if none returned 0 rows and none threw, otherwise
                        ' everything is rolled back.
                        Dim ConError As Boolean
                        _DB.Transaccion("B")   'Begin Transaction
                        Try
                            Ss = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET UD_REAL=" & _DB.SQL.A_Numero(U1) & ",KG_REAL=" & _DB.SQL.A_Numero(K1) & " WHERE " & WhereOrigen
                            If _DB.EjecutarSql(Ss) = 0 Then
                                MsgBox("Error actualizando")
                                ConError = True
                                ' A Return inside the Try still runs the Finally, so the rollback
                                ' happens before the caller gets False.
                                Return False
                            End If
                            Ss = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET UD_REAL=" & _DB.SQL.A_Numero(U2) & ",KG_REAL=" & _DB.SQL.A_Numero(K2) & " WHERE " & WhereDestino
                            If _DB.EjecutarSql(Ss) = 0 Then
                                MsgBox("Error actualizando")
                                ConError = True
                                Return False
                            End If
                            ' The element takes the destination line's PRECIO_EUR as its sale
                            ' price, so a line move also reprices it.
                            Ss = "UPDATE ELEM_RECEPCION SET LIN_PEDIDO=" & LineaDestino & ",PRECIOVENTA=" & _DB.SQL.A_Numero(PRECIO_EUR) &
                                " WHERE ID=" & _DB.SQL.PonComillas(Id)
                            If _DB.EjecutarSql(Ss) = 0 Then
                                MsgBox("Error actualizando ID")
                                ConError = True
                                Return False
                            End If

                            Return True
                        Catch ex As Exception
                            MostrarError(ex)
                            ConError = True
                        Finally
                            If ConError Then
                                _DB.Transaccion("R")   'Rollback Transaction
                            Else
                                _DB.Transaccion("C")   'Commit Transaction
                            End If
                        End Try

                        ' Reached only when the inner Catch swallowed an exception, so ConError is
                        ' True and the result is False.
                        Return Not ConError


                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                    Return False
                End Function
                ''' <summary>
                ''' Unassigns an ID from its sales order through the many-argument ExpedicionPorId
                ''' overload and then recalculates the order. respUd and respKg carry totals back to
                ''' the caller. A nonzero respUd on entry also forces the package count. fLog, when
                ''' given, collects explanations. True also covers "nothing to do".
                ''' </summary>
                Public Function DesasignarId(ByVal Id As String, Optional ByRef respUd As Decimal = Nothing, Optional ByRef respKg As Decimal = Nothing,
                    Optional ByVal EsPt As Boolean = False, Optional ByRef fLog As FListaMensajes = Nothing) As Boolean

                    Try
                        ' A blank ID has nothing assigned, so it counts as success.
                        If String.IsNullOrWhiteSpace(Id) Then Return True

                        ' IDs longer than 15 characters are treated as groupings: each member ID
                        ' is unassigned by a recursive call and its units and kilos are added to
                        ' the caller's totals.
                        If Id.Length > 15 Then  'Es una unidad logística
                            Dim dt = _core.Empresa.ProduccionAgrupaciones.DimeElementos(Id, __Core.__Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.SinDefinir, "", "ID")
                            If dt Is Nothing Then Return True
                            Dim errores As Integer = 0
                            For Each dr As DataRow In dt.Rows
                                Dim newID = dr(0).ToString
                                If newID <> "" Then
                                    ' Each member starts with zero counters, so the recursive call
                                    ' never sees a nonzero respUd and never forces a package
                                    ' count.
                                    Dim su As Decimal = 0
                                    Dim sk As Decimal = 0
                                    Dim ok = Me.DesasignarId(newID, su, sk, EsPt, fLog)
                                    If ok Then
                                        respUd += su
                                        respKg += sk
                                    Else
                                        errores += 1
                                    End If
                                End If
                            Next
                            ' Failed members are only reported through W_Ko; the grouping itself
                            ' still returns True.
                            If errores Then _core.Utilidades.W_Ko("Hubo " & errores & " fallos!!!")
                            Return True
                        End If

                        Dim Desasignando_PT As Boolean = False
                        Dim DesasignarCodPalet As String = ""

                        Dim CodPedido As String
                        Dim Linea As Integer
                        Dim NetoDestino As Double
                        If EsPt Then
                            ' PT records are read from TablaPT by ID. No pallet code is read here,
                            ' so DeleteReg stays True for them.
                            Dim Ss As String = "SELECT COD_PEDIDO,LIN_PEDIDO,PESO_BRUTO-TARA AS NETO FROM " & _core.Empresa.TablaPT & " WHERE ID=" & _DB.SQL.PonComillas(Id)
                            Dim Datos = _DB.DimeValorCampos(Ss)
                            If Datos Is Nothing Then Return False
                            CodPedido = Datos(0).ToString
                            Linea = _DB.A_Integer(Datos(1))
                            NetoDestino = _DB.A_Double(Datos(2))
                        Else
                            Dim DR As DataRow = _core.Empresa.ProduccionElementos.DataRow(Id)
                            If DR Is Nothing Then
                                MsgBox("Registro no encontrado " & Id)
                                Return False
                            End If

                            CodPedido = DR("Cod_Pedido_Venta").ToString
                            Linea = _DB.A_Integer(DR("LIN_PEDIDO"))
                            DesasignarCodPalet = DR("COD_Palet").ToString
                            NetoDestino = _DB.A_Double(DR("NetoDestino"))

                            Dim DestinoAct As String = DR("Destino").ToString
                            ' Elements whose Destino is "Almacen" are only undone when the order's
                            ' action type is "D". That case is flagged so the element is moved to
                            ' location "0" afterwards. If it already sits in location "0" there is
                            ' nothing to undo.
                            If DestinoAct = "Almacen" Then
                                If _core.Empresa.Docs.AlbV.DimeTipoAccion(CodPedido) = "D" Then
                                    Desasignando_PT = True
                                    Dim COD_UBICACION = DR("COD_UBICACION").ToString
                                    If COD_UBICACION = "0" Then Return True
                                Else
                                    Return True
                                End If
                            End If
                        End If

                        ' An ID with no order code is not an error: it is logged when a log was
                        ' supplied and reported as success.
                        If CodPedido = "" Then
                            If fLog IsNot Nothing Then
                                fLog.NuevaLinea("El ID " & Id & " no tiene asignado documento de venta")
                            End If
                            Return True
                        End If

                        Dim forzaraBulto1 As Boolean = False
                        Dim Bultos1 As Integer = 0
                        ' A nonzero respUd on entry becomes a forced package count passed to the
                        ' shipping call, converted to Integer.
                        If respUd <> 0 Then
                            forzaraBulto1 = True
                            Bultos1 = respUd
                        End If

                        Dim DeleteReg As Boolean = True
                        ' For a palletised element the line record is deleted only when no other
                        ' ID of the same pallet is still assigned to this order. Otherwise it is
                        ' kept for the remaining pallet members.
                        If DesasignarCodPalet <> "" Then
                            Dim Ss As String = "SELECT ID FROM ELEM_RECEPCION WHERE COD_PALET=" & DesasignarCodPalet.SQL_EntreComillas & " AND ID<>" & Id.SQL_EntreComillas & " AND COD_PEDIDO_VENTA=" & CodPedido.SQL_EntreComillas()
                            Dim dtp = _DB.DataTable(Ss)
                            If dtp Is Nothing OrElse dtp.Rows.Count = 0 Then
                                DeleteReg = True
                            Else
                                DeleteReg = False
                            End If
                        End If

                        Dim ErrorMsg As String = ""
                        ' The many-argument overload does the actual unassignment, receiving
                        ' DeleteReg, the forced count and respKg/respUd, and fills ErrorMsg on
                        ' failure.
                        If _core.Empresa.Docs.AlbV.ExpedicionPorId(CodPedido, Linea, Id, DeleteReg, "", "", "", 0, respKg, respUd, 0, forzaraBulto1, Bultos1, True, EsPt, False, 0, 0D, False, 0, 0, 0, ErrorMsg) Then
                            If Desasignando_PT Then
                                _core.Empresa.ProduccionElementos.CambiarUbicacion(Id, "0", False, "", "", "")
                            End If
                            ' The order's figures are recalculated only after a successful
                            ' unassignment.
                            _core.Empresa.Docs.AlbV.Calcula(CodPedido, False, True)
                            Return True
                        Else
                            If fLog IsNot Nothing Then
                                fLog.NuevaLinea("Error desasignando ID " & Id & "  Pedido: " & CodPedido & " Línea:" & Linea.ToString & "-" & ErrorMsg)
                            End If
                            Return False
                        End If

                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                    Return False
                End Function
                ''' <summary>
                ''' Shows the line picker for an order and ID and returns the chosen line. It
                ''' returns 0 when the dialog is not confirmed or an error occurs.
                ''' </summary>
                Public Function WinPantallaSeleccionarLineaExpedicion(CodPedido As String, Id As String) As Integer
                    Try
                        Using f As New FrmExpSeleccionaLinea(_core)
                            f.z_CodPedido = CodPedido
                            f.z_Id = Id
                            If f.ShowDialog = DialogResult.OK Then Return f.z_Linea
                        End Using
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                    Return 0
                End Function
                ''' <summary>
                ''' Opens an editable grid over one of the order's tables and then recalculates the
                ''' order. Only the users STR or SYSTEM, or any user when the parameter
                ''' AlbVEditarRegistros is true, may do this.
                ''' </summary>
                Public Function EditarRegistros(ByVal CodPedido As String, ByVal Tipo_CLRI As String) As Boolean
                    Try
                        If CodPedido = "" Then Return False
                        If _core.Identificacion.Usuario.Codigo = "STR" Or
                            _core.Identificacion.Usuario.Codigo = "SYSTEM" Or _core.ParametroConfiguracion("AlbVEditarRegistros").A_Boolean Then

                            Dim tabla As String = ""
                            Dim orden As String = ""
                            Dim Ss As String
                            ' "I" edits incidences and "L" edits lines, both in a fixed order. "R"
                            ' edits the summary table. Any other code, including empty, falls back
                            ' to the header table.
                            Select Case Tipo_CLRI
                                Case "I"
                                    tabla = "TB_INCIDENCIAS"
                                    orden = " ORDER BY LINEA,NUM_INCIDENCIA"
                                Case "R"
                                    tabla = _core.Empresa.Docs.TablaAlbVRes
                                Case "L"
                                    tabla = _core.Empresa.Docs.TablaAlbVLin
                                    orden = " ORDER BY Orden,SIGES_NMLINEA"
                                Case Else
                                    tabla = _core.Empresa.Docs.TablaAlbVCab
                            End Select
                            Ss = "SELECT * FROM " & tabla & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & orden
                            XtraGridManager.MostrarGrid_Edicion("Líneas", Ss, _core.dbE, True, "AlbVEdicionRegistros", Tipo_CLRI)
                            ' The recalculation runs after the grid call returns, so edited values
                            ' feed the order totals.
                            _core.Empresa.Docs.AlbV.Calcula(CodPedido, True, False)
                            Return True
                        Else
                            MsgBox("No tiene permisos para esta operación. Parámetro:AlbVEditarRegistros")
                        End If
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                    Return False
                End Function
                ''' <summary>
                ''' Finds the order line that holds an article. It returns the line number, 0 when
                ''' none matches, or a negative count when the user cancels the choice, and sets
                ''' RespPrecio to the chosen line's price.
                ''' </summary>
                Public Function DimeLinea(CodPedido As String, CodArticulo As String,
                                          Optional ByRef RespPrecio As Double = 0.0,
                                          Optional FiltrarPorPrecio As Boolean = False,
                                          Optional preguntarLineaSiHayVarias As Boolean = False) As Integer
                    Try
                        Dim SS As String = "SELECT SIGES_NMLINEA Linea,Precio,COD_ARTICULO Código,Concepto,Descripcion,UDS uds_pedido,Peso kg_pedido," &
                            "ud_real uds_servidas,kg_real kg_servidos FROM " & _core.Empresa.Docs.TablaAlbVLin &
                            " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND COD_ARTICULO=" & _DB.SQL.PonComillas(CodArticulo)
                        ' With FiltrarPorPrecio the incoming RespPrecio is used as a filter before
                        ' it is overwritten with the result.
                        If FiltrarPorPrecio Then SS &= " AND PRECIO=" & _DB.SQL.A_Numero(RespPrecio)
                        SS &= " ORDER BY SIGES_NMLINEA"
                        Dim dt = _DB.DataTable(SS)
                        Dim dr As DataRow
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                            dr = Nothing
                        ElseIf dt.Rows.Count = 1 OrElse Not preguntarLineaSiHayVarias Then
                            dr = dt.Rows(0)
                        Else
                            Dim f As New FGridLista(FGridLista.Accion.Listado, dt, "Seleccionar línea", "Evdebex", "Seleccione línea")
                            If f.ShowDialog = DialogResult.Cancel Then
                                dr = Nothing
                                ' Cancelling the picker returns minus the number of candidate
                                ' lines, e.g. -3 for three lines, so callers can tell it apart
                                ' from "no line".
                                Return -dt.Rows.Count
                            End If

                            dr = f.z_DR_Actual
                        End If
                        If dr Is Nothing Then Return 0
                        RespPrecio = _DB.A_Double(dr("Precio"))
                        Return _DB.A_Integer(dr("Linea"))
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                    Return 0
                End Function
                ''' <summary>
                ''' Prompts for an order code, normalises it and rejects closed orders. Returns True
                ''' with RespCodPedido set, or False with it unchanged, blank or cleared.
                ''' </summary>
                Public Function PreguntarCodPedido(ByRef RespCodPedido As String, Optional Fecha As String = "") As Boolean
                    Try
                        If StrInputBox("Nº de pedido", RespCodPedido, False, False, "", False, False, True, False) Then
                            If RespCodPedido = "" Then Return False
                            RespCodPedido = RespCodPedido.ToUpper.Trim
                            ' Short entries of under 5 characters are prefixed with the given date
                            ' and "#" when Fecha parses as a date.
                            If RespCodPedido.Length < 5 And IsDate(Fecha) Then
                                RespCodPedido = Fecha & "#" & RespCodPedido
                            End If
                            ' Letters C and S are read as digits 0 and 5 across the whole code,
                            ' prefix included. Example: " c12s " becomes "C12S" and then "0125".
                            RespCodPedido = RespCodPedido.Replace("C", "0")
                            RespCodPedido = RespCodPedido.Replace("S", "5")
                            Dim f As Date
                            ' A closed order is refused with its closing date, and the code is
                            ' cleared so the caller cannot reuse it.
                            If _core.Empresa.Docs.AlbV.EstaCerrado(RespCodPedido, f, False, False, "", "", "", "") Then
                                MsgBox("El pedido " & RespCodPedido & " fue cerrado el día " & f)
                                RespCodPedido = ""
                                Return False
                            End If
                            Return True
                        End If
                    Catch ex As Exception
                        MostrarError(ex)
                    End Try
                    Return False
                End Function
                ''' <summary>
                ''' Ships every ID in the first column of dtIds to one order: a checking pass first,
                ''' then one shipping call per ID. The user gets a count of shipped and failed IDs.
                ''' </summary>
                Public Function ExpedicionPorId(dtIds As DataTable, Optional codPedido As String = "") As Boolean
                    Dim rp As Integer
                    Dim ne As Integer
                    If dtIds Is Nothing Then
                        DarMensaje("No hay registros")
                        Return False
                    End If
                    ' An empty order code is asked for through PreguntarCodPedido. A refused or
                    ' closed order stops everything.
                    If codPedido <> "" OrElse PreguntarCodPedido(codPedido) Then

                        '-------------Avisos
                        Dim DESTINO As String
                        Dim CODPED As String
                        Dim drx As DataRow
                        Dim IDX As String
                        ' This pass only reads, so any cancellation here happens before any ID is
                        ' shipped.
                        For Each drx In dtIds.Rows
                            IDX = drx(0).ToString
                            ' IDs whose element record is missing are skipped by these checks but
                            ' still reach the shipping call in the second pass.
                            drx = _core.Empresa.ProduccionElementos.DataRow(IDX)
                            If drx Is Nothing Then Continue For
                            DESTINO = drx("Destino").ToString
                            If DESTINO = "Almacen" Then
                                CODPED = drx("COD_PEDIDO_VENTA").ToString
                                If _core.dbE.A_Decimal(drx("PESO_BRUTO")) < 0 Then
                                    MsgBox("Hay elementos que intenta expedir que tienen Peso_Bruto=0. Proceso cancelado.")
                                    Return False
                                End If
                                If _core.dbE.A_Decimal(drx("NetoOrigen")) < 0 Then
                                    MsgBox("Hay elementos que intenta expedir que tienen pesos netos negativos. Proceso cancelado.")
                                    Return False
                                End If
                                If CODPED = codPedido Then
                                    'todo ok
                                Else
                                    If String.IsNullOrWhiteSpace(CODPED) Then
                                        'Todo ok
                                    Else
                                        Dim pattern As String = codPedido
                                        ' For 15-character codes starting with "000", the fourth
                                        ' and fifth characters become wildcards. "000AB1234567890"
                                        ' turns into "000__1234567890", which a preassignment such
                                        ' as "000XY1234567890" matches without a warning.
                                        If pattern.Length = 15 AndAlso pattern.Substring(0, 3) = "000" Then
                                            pattern = "000__" & pattern.Substring(5)
                                        End If
                                        ' The check uses VB's Like operator, so any pattern
                                        ' characters in the order code act as wildcards too.
                                        If Not CODPED Like pattern Then
                                            Dim ok1 = MsgBox("El ID " & IDX & " estaba preasignado a otro pedido:" & vbNewLine &
                                                    "Pedido preasignado:" & CODPED & vbNewLine &
                                                    "Pedido actual:" & codPedido & vbNewLine &
                                                    "¿Desea continuar?", vbYesNo)
                                            If ok1 = vbNo Then
                                                Return False
                                            End If
                                        End If
                                    End If

                                End If
                            Else
                                MsgBox("Hay elementos que intenta expedir que no están en Almacen. Proceso cancelado.")
                                Return False
                            End If
                        Next

                        '----------Hago la expedición
                        rp = 0
                        ne = 0
                        For Each dr As DataRow In dtIds.Rows
                            Dim newID = dr(0).ToString
                            If newID = "" Then Continue For
                            Dim resp As String = ""
                            If ExpedicionPorId(codPedido, 0, newID, True, "", "", "", 0, 0, 0, 0, False, 0, False, False, False, 0, 0D, False, 0, 0, 0, resp) Then
                                rp += 1
                            Else
                                ne += 1
                                MostrarError(New Exception("Error: " & resp))
                            End If
                        Next
                        Dim msgRes As String = rp.ToString & " registros expedidos"
                        If ne > 0 Then msgRes &= vbNewLine & " **** " & ne & " fallos."
                        MsgBox(msgRes)
                        ' True means the batch ran, even when some IDs failed.
                        Return True
                    Else
                        Return False
                    End If
                End Function
                ''' <summary>
                ''' Returns the line-control mode for shipping an order and fills the ByRef
                ''' third-party fields from DimeTercero. The value set on the third-party type wins
                ''' over the general ControlLineasExp parameter.
                ''' </summary>
                Public Function ControlLineasExpedicion(ByVal codPedido As String, Optional ByRef tipoTercero As String = "", Optional ByRef codTercero As String = "",
                                             Optional ByRef codCentro As String = "", Optional ByRef nombreTercero As String = "", Optional ByRef nombreCentro As String = "") As String
                    codTercero = _core.Empresa.Docs.AlbV.DimeTercero(codPedido, tipoTercero, codCentro, nombreTercero, nombreCentro)
                    Dim resp = _core.Empresa.TiposTercero.ValorCampo(tipoTercero, "ControlLineasExp").ToString
                    If resp = "" Then
                        resp = _core.ParametroConfiguracion("ControlLineasExp")
                    End If
                    ' "NL" is the mode used when neither the type nor the configuration sets one.
                    If resp = "" Then resp = "NL"
                    Return resp
                End Function

            End Class

        End Class

    End Class
End Class
