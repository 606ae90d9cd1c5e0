' Imports pallet and warehouse-movement records from SGI into the local production data.
' ImportarPaletsAutomaticos picks recently palletized containers that have not been checked yet.
' It claims each one by stamping its check date inside a transaction and reads it through
' LeerPalet. On success it commits, copies order data from P_PaletsAut into the production
' elements table and marks the pallet Definitivo. ImportarMovimientosAlmacen runs the pallet
' import first and relocates stored pallets only on runs where no pallet was processed; both
' methods cap the records handled per call, so they are meant to be called repeatedly.
Imports StrExtensiones

Partial Public Class __Core

    Partial Public Class __SGI

        ''' <summary>
        ''' Owning core object, used to reach the SGI reader, the dbE connection, the company
        ''' production modules, logging and configuration.
        ''' </summary>
        Private _core As __Core
        Private _db As SW.__DB

        ''' <summary>
        ''' Returns the number of pallets whose SGI read succeeded; respInfo gets one line per
        ''' claimed row, holding the SSCC with the local pallet id and an updated-row count, or an
        ''' -ERROR marker.
        ''' </summary>
        Public Function ImportarPaletsAutomaticos(Optional ByRef respInfo As String = "", Optional ByVal numeroPaletsMaximo As Integer = 10) As Integer
            respInfo = ""
            'Devolver el numero de paletizados OK
            Dim rtn As Integer = 0
            Dim regLeidos As Integer = 0
            Dim regKO As Integer = 0

            ' Picks only rows not yet checked, already palletized, and with a production date on
            ' or after midnight four days ago.
            Dim sql As String = "SELECT C.CO_ID_CODE AS SSCC
                                         ,S.SSCO_SGI_CO_ID
                                         ,S.SSCO_SGI_CAJAS_PALET
                                         ,S.SSCO_SGI_FECHA_PALETIZADO
                                         ,S.SSCO_STR_SSCC
                                  FROM CONTAINERS C
                                       JOIN STR_SGI_CLAS_ORDERS S ON S.SSCO_SGI_CO_ID = C.CO_ID
                                  WHERE S.SSCO_STR_FECHA_CHECK IS NULL
                                        AND S.SSCO_SGI_FECHA_PALETIZADO IS NOT NULL
                                        AND S.SSCO_STR_FECHA_PROD >= TRUNC(SYSDATE)-4"

            Dim dt As DataTable = db.DataTable(sql, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0

            For Each dr As DataRow In dt.Rows
                Dim SSCC As String = dr(0).ToString
                Dim idPaletSGI As Integer = db.A_Integer(dr(1))
                Dim numCajas As Integer = db.A_Integer(dr(2))
                Dim fechaPalet As Date
                If IsDate(dr(3)) Then fechaPalet = CDate(dr(3))
                Dim idPaletSTR As Integer = db.A_Integer(dr(4))

                'Marcar como leido
                sql = "UPDATE STR_SGI_CLAS_ORDERS SET SSCO_STR_FECHA_CHECK=SYSDATE WHERE SSCO_STR_FECHA_CHECK IS NULL AND SSCO_SGI_CO_ID=" & idPaletSGI.ToString
                db.Transaccion("B")
                ' The check stamp is committed only when LeerPalet returns an id, so a failed read
                ' is rolled back and the row stays eligible for the next run.
                If db.EjecutarSql(sql, False) = 0 Then
                    db.Transaccion("R")
                Else
                    regLeidos += 1
                    If respInfo <> "" Then respInfo &= vbCrLf
                    Dim idPalet As String = _core.SGI.LeerPalet("00" & SSCC, "", Nothing)
                    If idPalet <> "" Then
                        db.Transaccion("C")
                        Dim lin As String = "SSCC:" & SSCC & " IdPalet:" & idPaletSTR.ToString
                        respInfo &= lin
                        _core.Utilidades.RegistrarLog("SGI_Paletizado", lin, False, Nothing)
                        'Actualizar los datos del palet en la tabla definitiva
                        If Not idPaletSTR = Nothing Then
                            Dim drPalet As DataRow = _core.dbE.DimeDataRow("SELECT * FROM P_PaletsAut WHERE IdPalet=" & idPaletSTR.ToString)
                            Dim estado As String = ""
                            ' If no P_PaletsAut row exists, estado stays empty, so neither the
                            ' production table nor the planning is touched, yet the pallet is
                            ' still marked Definitivo below.
                            If drPalet IsNot Nothing Then
                                estado = drPalet!Estado.ToString
                                ' Copies order, order line, customer, production line and order
                                ' origins onto the production rows matching this SSCC and article,
                                ' and links them to the local pallet id.
                                sql = "UPDATE " & _core.Empresa.ProduccionElementos.Tabla & " SET"
                                sql &= " COD_PEDIDO_VENTA=" & drPalet!CodPedido.ToString.SQL_EntreComillas("'")
                                sql &= ",LIN_PEDIDO=" & _core.dbE.A_Integer(drPalet!LineaPedido).ToString
                                sql &= ",COD_CLIENTE=" & drPalet!Cliente.ToString.SQL_EntreComillas("'")
                                sql &= ",LineaProduccion=" & drPalet!LineaProduccion.ToString.SQL_EntreComillas("'")
                                sql &= ",OpOrigen=" & drPalet!OrdenProd.ToString.SQL_EntreComillas("'")
                                sql &= ",OtOrigen=" & drPalet!OrdenTrabajo.ToString.SQL_EntreComillas("'")
                                sql &= ",IdContainer=" & idPaletSTR.ToString
                                sql &= " WHERE COD_PALET=" & SSCC.SQL_EntreComillas("'")
                                sql &= " AND COD_ARTICULO=" & drPalet!CodArticulo.ToString.SQL_EntreComillas("'")
                                Dim RegActualizados As Integer = _core.dbE.EjecutarSql(sql, False)
                                respInfo &= " (" & RegActualizados.ToString & " registros)"
                            End If
                            'Actualizar produccion en la planificación
                            Dim CambiarProduccionEnLaPlanificacion As Boolean = False
                            ' Only the Iniciado state triggers a planning update; the other listed
                            ' states leave the flag False.
                            Select Case estado
                                Case "Provisional"
                                Case "Pendiente"
                                Case "Iniciado"
                                    CambiarProduccionEnLaPlanificacion = True
                                Case "Finalizado"
                                Case "Definitivo"
                            End Select
                            If CambiarProduccionEnLaPlanificacion Then
                                Dim udCaja As Integer = _db.A_Integer(drPalet!UdCaja)
                                ' Units are units per box times the boxes SGI reported, e.g. 12
                                ' per box and 40 boxes gives 480.
                                Dim unidades As Integer = udCaja * numCajas
                                If _core.Empresa.Produccion.PaletsAut.ActualizarProduccionEnLaPlanificacion(drPalet, numCajas, unidades) Then
                                End If
                            End If
                            'Marcar el palet como definitivo
                            sql = "UPDATE P_PaletsAut SET Estado='Definitivo',SSCC=" & SSCC.SQL_EntreComillas("'") & ",NumCajasFinales=" & numCajas.ToString & " WHERE IdPalet=" & idPaletSTR.ToString
                            _core.dbE.EjecutarSql(sql, False)
                        End If
                        rtn += 1
                    Else
                        regKO += 1
                        respInfo &= "-ERROR:" & SSCC
                        ' Rolling back undoes the check-date stamp of this row.
                        db.Transaccion("R")
                    End If
                End If
                ' With the default limit of 10 the loop stops after 11 successful pallets or after
                ' 21 claimed rows, whichever comes first.
                If rtn > numeroPaletsMaximo OrElse regLeidos > numeroPaletsMaximo + 10 Then Exit For
            Next

            Return rtn

        End Function

        ''' <summary>
        ''' Returns False only when no movement table is configured or an exception occurs; contOk
        ''' and contKo are reset and then counted per processed row.
        ''' </summary>
        Public Function ImportarMovimientosAlmacen(Optional ByVal silencio As Boolean = False, Optional ByRef contOk As Integer = 0, Optional ByRef contKo As Integer = 0, Optional ByRef respInfo As String = "", Optional ByVal numeroRegistrosAProcesar As Integer = 20) As Boolean
            Dim frmP As DorraLor.XF_BarraProgreso = Nothing
            Try
                Dim tbl As String
                respInfo = ""
                contOk = 0
                contKo = 0

                Dim emp As String = _core.Sistema.Empresa.Codigo
                ' Only the first three characters of the company code choose the branch; any other
                ' company falls through to return True without doing anything.
                If emp.Length > 3 Then emp = emp.Substring(0, 3)
                Select Case emp
                    Case "ECM", "ECM"

                        tbl = _core.ParametroConfiguracion("SGI_TablaMovAlmacen")
                        Dim tblOra As String = _core.ParametroConfiguracion("SGI_TablaMovAlm_ORA")
                        ' A configured Oracle table overrides the first one and also switches
                        ' reading and stamping to the db connection instead of dbE.
                        If tblOra <> "" Then tbl = tblOra
                        If tbl = "" Then Return False

                        'Generar los palets automáticos primero
                        Dim lst As New SW.FListaMensajes
                        ' The Integer count is treated as a Boolean, so any processed pallet ends
                        ' the call here and the movements wait for a later run.
                        If ImportarPaletsAutomaticos(respInfo, 10) Then
                            lst.NuevaLinea(respInfo)
                            Return True
                        End If

                        Dim sql As String

                        'Importar los registros
                        sql = "SELECT * FROM " & tbl & " WHERE STR_FECHA_INTEGRACION IS NULL ORDER BY FECHA_INSERCION DESC"
                        Dim dt As DataTable
                        If tblOra = "" Then
                            dt = _core.dbE.DataTable(sql, Nothing, "Table", False)
                        Else
                            dt = db.DataTable(sql, Nothing, "Table", False)
                        End If
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True

                        Dim numReg As Integer = dt.Rows.Count
                        frmP = New DorraLor.XF_BarraProgreso("SGI", "Movimientos almacén", numReg, 75)
                        If Not silencio Then frmP.Show()

                        For Each dr As DataRow In dt.Rows
                            If Not silencio Then frmP.Valor(contOk + contKo, "OK:" & contOk & "   KO:" & contKo)
                            Dim ID As Integer = Extensiones.A_Integer_O(dr!Id)
                            Dim SSCC As String = dr!SSCC.ToString
                            Dim ORIGEN As String = dr!ORIGEN.ToString
                            Dim DESTINO As String = dr!DESTINO.ToString
                            ' A null FECHA_INSERCION makes CDate throw, which aborts the whole run
                            ' through the Catch block.
                            Dim fecha As DateTime = CDate(dr!FECHA_INSERCION)
                            Dim fechaCad As String = Format(fecha, "G")
                            ' The general format equals the short date only when the time part is
                            ' midnight; if such a date is today, the current time is used instead,
                            ' e.g. today at 00:00:00 becomes today with the present hour.
                            If fechaCad = Format(fecha, "d") Then
                                If Format(Now, "d") = fechaCad Then
                                    fechaCad = Format(Now, "G")
                                End If
                            End If
                            respInfo &= " " & SSCC
                            Dim IdPaletActual As String = _core.SGI.LeerPalet("00" & SSCC, ORIGEN, fecha)
                            Dim trazaSGI As String = ""
                            ' A non-empty trazaSGI is what later makes this row count as KO.
                            If IdPaletActual = "" Then
                                trazaSGI = "SSCC no encontrado"
                                lst.NuevaLinea("No encontrado el palet:" & SSCC)
                            Else
                                _core.Utilidades.RegistrarLog("SGI_Almacen", " OK " & SSCC, False, Nothing)
                                lst.NuevaLinea("   OK:" & SSCC)
                                Dim traza As String = ""
                                ' The relocation result is not checked, so a found pallet counts
                                ' as OK even if the move fails.
                                If _core.Empresa.ProduccionElementos.CambiarUbicacion(IdPaletActual, DESTINO, False, traza, fechaCad, "") Then
                                Else
                                End If
                            End If
                            'Marcar el estado del registro
                            If tblOra = "" Then
                                ' The row is stamped with the server's GETDATE(); it counts as KO
                                ' if the stamp changes nothing or the pallet was not found.
                                sql = "UPDATE " & tbl & " SET STR_FECHA_INTEGRACION=GETDATE()" & ",STR_TRAZA=" & _core.dbE.SQL.PonComillas(trazaSGI) & " WHERE ID=" & ID.ToString
                                If _core.dbE.EjecutarSql(sql, False) Then
                                    If trazaSGI <> "" Then
                                        contKo += 1
                                    Else
                                        contOk += 1
                                    End If
                                Else
                                    contKo += 1
                                End If
                            Else
                                ' The Oracle variant stamps with this machine's current time
                                ' converted through A_Fecha.
                                sql = "UPDATE " & tblOra & " SET STR_FECHA_INTEGRACION=" & db.SQL.A_Fecha(Now, True) & ",STR_TRAZA=" & db.SQL.PonComillas(trazaSGI) & " WHERE ID=" & ID.ToString
                                If db.EjecutarSql(sql, False) Then
                                    If trazaSGI <> "" Then
                                        contKo += 1
                                    Else
                                        contOk += 1
                                    End If
                                Else
                                    contKo += 1
                                End If
                            End If
                            ' Stops once the processed count reaches numeroRegistrosAProcesar,
                            ' i.e. after the twentieth row with the default.
                            If contOk + contKo > numeroRegistrosAProcesar - 1 Then Exit For
                        Next
                        lst.NuevaLinea(contOk & " registros importados")
                        lst.NuevaLinea(contKo & " fallos")

                        _core.Utilidades.RegistrarLog("SGI_Almacen", "ImportarRegistros " & contOk & " OK - " & contKo & " KO", False, Nothing)

                        frmP.Close()
                        ' The summary list is shown modally only after the progress form has been
                        ' closed.
                        If Not silencio Then lst.ShowDialog()

                        Return True

                End Select
                Return True
            Catch ex As Exception
                ' The progress form exists only once rows were found, so an earlier failure has
                ' nothing to close.
                If frmP IsNot Nothing Then
                    frmP.Close()
                    frmP.Dispose()
                End If
                If Not silencio Then SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

    End Class

End Class
