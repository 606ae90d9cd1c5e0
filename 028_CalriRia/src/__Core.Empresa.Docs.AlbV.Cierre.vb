' Closes a sales delivery note for an order and handles the numbering and follow-up work around
' that close. CerrarPedido runs the whole close in order: optional printing and confirmation,
' checks for pending lines, optional access registration, series and number selection, a single
' UPDATE of the header row keyed by COD_PEDIDO, and then the follow-up steps. It relies on
' RegistrarAcceso, on DimeCondicionTerceroInterno for an extra SET fragment, on
' ComprueboNumeroAlbaran and CambiarNumAlbaran for the number, and on CerrarEnvases. These methods
' identify a note by the delegation, series, two-digit year and number columns of the header
' table. ExisteAlbV is a separate lookup on that same key, with the company added.
Imports System.Data.SqlClient
Imports System.Net.Mail

Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns

Imports SW.Sincronizador
Imports SW.Sincronizador.Constantes
Imports SW.BascugArchivo
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports StrControles.FuncionesControles
Imports StrConfig
Imports StrExtensiones
Imports SW

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' Returns True only when the header UPDATE succeeds. Returns False on a user
                ''' cancel, an empty tercero type, a failed date check, blocking pending lines, a
                ''' failed update or any exception. SerieALB and NumeroALB are ByRef, so the caller
                ''' gets the series and number finally written, including any increase made by the
                ''' duplicate check.
                ''' </summary>
                Private Function CerrarPedido(ByVal codPedido As String, ByVal tipoTercero As String, ByVal NoRecalcular As Boolean, ByVal FechaCierre As Date, Optional ByRef SerieALB As String = "", Optional ByRef NumeroALB As Integer = 0, Optional ByVal noDarMensajes As Boolean = False, Optional ByVal TercInterno As String = "") As Boolean
                    Try
                        ' The print screen and the close confirmation appear only in interactive
                        ' mode. With noDarMensajes set, the method goes straight to the
                        ' validations.
                        If noDarMensajes = False Then
                            'Mostrar pantalla de impresión
                            Dim CampoFtm As String = _core.ParametroConfiguracion("AlbVFmtCheckCierre")
                            If CampoFtm <> "" Then
                                ' The result of ImprimirAlbaran does not decide whether closing
                                ' continues. Only the configured format being non-empty decides
                                ' whether the screen is shown.
                                If ImprimirAlbaran(codPedido, True, CampoFtm) Then
                                    'Nada: El resultado ya conlleva la impresión anterior y la opción de CERRAR
                                End If
                            End If

                            ' Answering No here aborts before anything is written to the database.
                            If Extensiones.A_Boolean(_core.ParametroConfiguracion("AlbVPreguntarCerrar")) Then
                                If MsgBox("¿Desea dejar cerrado el albarán?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                            End If
                        End If


                        ' The tercero type is required because it later supplies the repartidor
                        ' prompt flag, the default series, the traspasos check and the tercero
                        ' interno prompts.
                        If tipoTercero = "" Then
                            If noDarMensajes = False Then MsgBox("Error al cerrar pedido: No tiene tipo de tercero")
                            Return False
                        End If

                        Dim FechaCierreSql As Date
                        ' A non-zero AlbVGrabarHoraCierre keeps the time of FechaCierre. Otherwise
                        ' the value is cut to midnight of the same day, so 14:35 becomes 00:00.
                        If Extensiones.A_Integer(_core.ParametroConfiguracion("AlbVGrabarHoraCierre")) <> 0 Then
                            FechaCierreSql = FechaCierre
                        Else
                            FechaCierreSql = FechaCierre.Date
                        End If
                        ' The date check is optional. When enabled, a rejected date stops the
                        ' close with no changes made.
                        If Extensiones.A_Boolean(_core.ParametroConfiguracion("AlbVComprFechaCierre")) Then
                            If Not _core.Empresa.Docs.ComprobarFecha(FechaCierreSql, "Fecha de cierre") Then Return False
                        End If

                        ' Comprobar que no hay líneas por preparar
                        Dim CondiSqlImpCero As String = _core.ParametroConfiguracion("AlbVCondiSqlImpCero")
                        ' The default test counts a line as pending when real units and real kilos
                        ' are both null or zero. NULLIF turns 0 into NULL, so UD_REAL=0 with
                        ' KG_REAL NULL counts as pending, while UD_REAL=3 does not.
                        If CondiSqlImpCero = "" Then
                            CondiSqlImpCero = "NULLIF(UD_REAL,0) IS NULL AND NULLIF(KG_REAL,0) IS NULL"
                        End If


                        ' The configured condition is inserted directly into the WHERE clause. It
                        ' must therefore be a valid boolean SQL expression over the line table's
                        ' columns.
                        Dim sqlCount As String = "SELECT COUNT(COD_PEDIDO) FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE " & CondiSqlImpCero & " AND COD_PEDIDO='" & Replace(codPedido, "'", "''") & "'"

                        Dim ValoresCount() As Object = _DB.DimeValorCampos(sqlCount)
                        ' If the count query returns nothing, the pending-line check is skipped
                        ' and closing continues.
                        If Not ValoresCount Is Nothing Then
                            Dim num As Integer = _DB.A_Integer(ValoresCount(0))
                            If num > 0 Then
                                ' In silent mode, pending lines block the close only when
                                ' AlbVNoCerrarLineaPte is set, and the refusal is logged rather
                                ' than shown. Without that parameter, silent closes go ahead
                                ' despite pending lines.
                                If noDarMensajes Then
                                    If Extensiones.A_Boolean(_core.ParametroConfiguracion("AlbVNoCerrarLineaPte")) Then
                                        _core.Conexion.Log.Registrar("AlbV", codPedido, "ERROR", _core.Identificacion.Usuario.Codigo, "Lineas ptes de preparar al intentar cerrar")
                                        Return False
                                    End If
                                Else
                                    If MsgBox("Hay " & num & " pendientes de preparar. ¿Desea dejar el pedido cerrado?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                                End If
                            End If
                        End If


                        ' The forced series is applied only when the caller passed neither a
                        ' series nor a number. If the forced series is empty, the tercero type's
                        ' series is tried next.
                        If NumeroALB = 0 And SerieALB = "" Then
                            Dim SerieForzada As String = _core.ParametroConfiguracion("AlbVSerieForzada")
                            SerieALB = SerieForzada
                        End If

                        'Si se usa accesos preguntar si desea registrarlo ahora
                        If _DB.A_Boolean(_core.ParametroConfiguracion("AlbVRegistrarAcceso")) Then
                            ' A False result from RegistrarAcceso means the selection was
                            ' cancelled or not saved. The user then chooses between continuing the
                            ' close and cancelling it.
                            If RegistrarAcceso(codPedido) Then
                                'Nada. Ya pregunta y hace el registro mediante la pantalla que es la que llama.
                            Else
                                If MsgBox("Se ha cancelado el registro del ACCESO DEL CAMION A PLANTA" & vbCrLf & "¿Desea continuar con el cierre del albarán?" & vbCrLf & "CodPedido:" & codPedido, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                    'Nada. Continuo con CIERRE.
                                Else
                                    SW.Util.DarMensaje("CIERRE CANCELADO")
                                    Return False
                                End If
                            End If

                        End If


                        ' The flag is read from the tercero type now but is used only after the
                        ' number is settled, when the repartidor screen is offered.
                        Dim PreguntarRepartidor As Boolean = _DB.A_Boolean(_core.Empresa.TiposTercero.ValorCampo(tipoTercero, "CH_ALBV_REPART_PREG", False))

                        If SerieALB = "" Then SerieALB = _core.Empresa.TiposTercero.ValorCampo(tipoTercero, "SERIE_ALBARAN", False).ToString

                        ' The series falls back in this order: forced series, then the tercero
                        ' type's SERIE_ALBARAN, then a prompt, or in silent mode
                        ' AlbVSeriePorDefecto and finally "AA". When a number was passed without a
                        ' series, none of this runs.
                        If SerieALB = "" And NumeroALB = 0 Then
                            Dim SeriePorDefecto As String = _core.ParametroConfiguracion("AlbVSeriePorDefecto")
                            If noDarMensajes = False Then
                                ' The prompt repeats until the answer has one or two characters.
                                ' Cancelling the InputBox returns an empty string, which asks
                                ' again.
                                While SerieALB = "" Or Len(SerieALB) > 2
                                    SerieALB = InputBox("INTRODUZCA LA SERIE DEL ALBARÁN DE VENTA:", DefaultResponse:=SeriePorDefecto)
                                End While
                            Else
                                If SerieALB = "" Then SerieALB = SeriePorDefecto
                                If SerieALB = "" Then SerieALB = "AA"
                            End If
                        End If
                        ' The series is upper-cased before the counter, the queries and the UPDATE
                        ' use it, so all of them work with the same form.
                        SerieALB = SerieALB.ToUpper

                        ' The year comes from _core.DimeFecha() as its last two digits, not from
                        ' FechaCierre. A close dated in one year but run in the next is therefore
                        ' numbered under the current year.
                        Dim Ejercicio As String = Format(_core.DimeFecha(), "yy")
                        ' The delegation is taken from the order header. The company's delegation
                        ' is used only when the header has none.
                        Dim Delegacion As String = ValorCampo_s(codPedido, "SIGES_CDDELEGA", False)
                        If Delegacion = "" Then Delegacion = _core.Sistema.Empresa.Delegacion
                        ' A number supplied by the caller is kept as given. Only 0 asks the "AV"
                        ' counter for the next number of this series and delegation.
                        If NumeroALB = 0 Then
                            NumeroALB = _core.Empresa.Contadores.DimeNumero("AV", SerieALB, "", Delegacion)
                        End If

                        ' When the counter returns 0, the next number is the highest existing one
                        ' for this delegation, series and year plus one, or 1 if there are none.
                        ' The query sorts descending so the first value read is the highest; for
                        ' example, 57 gives 58.
                        If NumeroALB = 0 Then
                            sqlCount = "SELECT SIGES_CDNUMERO FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE SIGES_CDDELEGA='" & Replace(Delegacion, "'", "''") & "' AND SIGES_CDSERIE='" & Replace(SerieALB, "'", "''") & "' AND SIGES_CDEJERCI='" & Replace(Ejercicio, "'", "''") & "' ORDER BY SIGES_CDNUMERO DESC"
                            Dim MaxNum As String = _DB.DimeValorCampo(sqlCount)
                            If MaxNum <> "" Then
                                NumeroALB = CInt(MaxNum) + 1  'Se ha preparado con fecha ok pero sin autocerrar
                            Else
                                NumeroALB = 1
                            End If
                        End If

                        Dim SqlRepartidor As String = ""
                        If PreguntarRepartidor Then
                            ' An empty selection adds no REPARTIDOR fragment, so the stored
                            ' repartidor is left unchanged.
                            Dim RepartSel As String = _core.Empresa.Personal.WinPantallaSeleccionarRepartidor()
                            If RepartSel <> "" Then SqlRepartidor = ",REPARTIDOR='" & Replace(RepartSel, "'", "''") & "'"
                        End If

                        Dim SqlCierre2 As String = ""
                        ' Any non-zero value adds FECHA_CIERRE2, set to the database server's
                        ' current time rather than to FechaCierre.
                        If Extensiones.A_Integer(_core.ParametroConfiguracion("AlbVFechaCierre2")) <> 0 Then
                            SqlCierre2 = ",FECHA_CIERRE2=GETDATE()"
                        End If

                        ' The observation step has its own Try, so a failure here only shows the
                        ' exception text and the close carries on.
                        Try
                            If Extensiones.A_Boolean(_core.ParametroConfiguracion("AlbVExpedPregObserv")) Then
                                Dim Observaciones As String = ValorCampo_s(codPedido, "OBS_EXPEDICION", False)
                                ' The text is written only when the input box is accepted. It is
                                ' saved in its own UPDATE, separate from the closing UPDATE.
                                If StrInputBox("Observaciones de expedición:", Observaciones, False, False, "", False, True, False, False) Then
                                    If _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET OBS_EXPEDICION=" & _DB.SQL.PonComillas(Observaciones) & " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)) Then
                                        DarMensaje("OK")
                                    End If
                                End If
                            End If

                        Catch ex As Exception
                            DarMensaje("OBSERVACION: " & ex.ToString)
                        End Try

                        ' The result is either empty or a fragment that begins with a comma. It is
                        ' appended to the SET list of the closing UPDATE, just as the repartidor
                        ' and FECHA_CIERRE2 fragments are.
                        Dim CondicionTerceroInterno As String = DimeCondicionTerceroInterno(tipoTercero, TercInterno)

                        'Adaptar sentencia en caso de venta en un establecimiento
                        Dim ret As Boolean = _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET " &
                            "FECHA_CIERRE=" & _DB.SQL.A_Fecha(FechaCierreSql, True) &
                                                             SqlCierre2 &
                            SqlRepartidor &
                            ",SIGES_CDDELEGA='" & Replace(Delegacion, "'", "''") & "'" &
                            ",SIGES_CDSERIE='" & Replace(SerieALB, "'", "''") & "'" &
                            ",SIGES_CDEJERCI='" & Replace(Ejercicio, "'", "''") & "'" &
                            ",SIGES_CDNUMERO=" & NumeroALB.ToString &
                            CondicionTerceroInterno &
                                " WHERE COD_PEDIDO=" & codPedido.SQL_EntreComillas("'"))

                        ' All later steps depend on this single UPDATE, which writes the closing
                        ' date, the optional fragments, delegation, series, year and number. If it
                        ' fails, nothing else runs and False is returned.
                        If ret Then

                            Try
                                ' Orders whose tercero type is the traspasos type skip the
                                ' reception move below.
                                If tipoTercero = _core.Empresa.Terceros.TipoTerceroTraspasos Then
                                    'No hay que mover Expedición. Se usa Almacén para cerrarlos
                                Else


                                    ' Either parameter enables the move. Orders whose TIPO_ACCION
                                    ' is "D" are still skipped.
                                    If Extensiones.A_Boolean(_core.ParametroConfiguracion("AlbVExpedIdAlmacen")) OrElse Extensiones.A_Boolean(_core.ParametroConfiguracion("AlbVAsigExpeAlCerrar")) Then
                                        Dim TipoAccionPedido As String = ValorCampo_s(codPedido, "TIPO_ACCION", False)
                                        If TipoAccionPedido = "D" Then
                                            'Pedidos con dispensacion omitir este paso

                                        Else
                                            ' Reception elements linked to this sales order are
                                            ' moved from 'Almacen' to 'Expedicion'. The update
                                            ' result is not checked, and an exception is only
                                            ' displayed, so the close still counts as done.
                                            sqlCount = "UPDATE ELEM_RECEPCION SET DESTINO='Expedicion' WHERE COD_PEDIDO_VENTA=" & codPedido.SQL_EntreComillas("'") & " AND DESTINO='Almacen'"
                                            _DB.EjecutarSql(sqlCount)
                                        End If
                                    End If

                                End If

                            Catch ex As Exception
                                MsgBox(ex.ToString)
                            End Try

                            ' A non-zero parameter runs the duplicate check. That check may raise
                            ' NumeroALB, and because NumeroALB is ByRef the caller receives the
                            ' final value.
                            If Extensiones.A_Integer(_core.ParametroConfiguracion("AlbVCompNumDuplicado")) Then
                                ComprueboNumeroAlbaran(codPedido, Delegacion, SerieALB, Ejercicio, NumeroALB)
                            End If

                            ' Recalculation runs after the number is fixed, passing the messages
                            ' flag through.
                            If Not NoRecalcular Then
                                Calcula(codPedido, noDarMensajes, True)
                            End If
                            If Not noDarMensajes Then DarMensaje("CERRADO")
                            ' This offer appears only in interactive mode and only with a non-zero
                            ' parameter. Passing 0 as the starting new number makes
                            ' CambiarNumAlbaran prompt the user.
                            If Extensiones.A_Integer(_core.ParametroConfiguracion("AlbVPreguntarNumero")) And noDarMensajes = False Then
                                CambiarNumAlbaran(Delegacion, SerieALB, Ejercicio, NumeroALB, 0)
                            End If

                            'Registro en movs almac. de cierre de albaran
                            _core.Empresa.Almacen.PorSaldos.ComprobarMovAlmacenAlbVenta("V_CERRAR", codPedido)
                            'Cerrar envases que haya en el albarán.
                            CerrarEnvases(codPedido)
                            'Envio de mensajes de aviso de un albaran emitido a un tercero. Se usa el campo de AlarAlbaran
                            If Not noDarMensajes Then _core.Empresa.Terceros.Alarma(_core.Empresa.Docs.AlbV.DimeTercero(codPedido), "ALAR_ALBARAN")

                            ' The stock movement check, envase closing and tercero alarm above run
                            ' only after a successful update. Their outcome does not change the
                            ' True result.
                            Return True
                        Else
                            If noDarMensajes = False Then MsgBox("Error cerrando pedido " & codPedido)
                            Return False
                        End If

                    Catch ex As Exception
                        ' An exception raised after the UPDATE still returns False, even though
                        ' the header may already hold the closing data.
                        MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Returns True unless an exception occurs. Envase entry is interactive and only
                ''' for terceros with envase control; the punto verde step afterwards runs for every
                ''' order.
                ''' </summary>
                Private Function CerrarEnvases(ByVal CodPedido As String) As Boolean
                    Dim EnvasesOK As Boolean
                    Try
                        'ENVASES 
                        Dim Tercero As String = _core.Empresa.Docs.AlbV.DimeTercero(CodPedido)
                        Dim TerceroEnvases As Boolean = Extensiones.A_Integer(_core.Empresa.Terceros.ValorCampo_s(Tercero, "CH_CONTROL_ENVASES", False)) <> 0
                        ' Both conditions are required: the tercero has CH_CONTROL_ENVASES set to
                        ' a non-zero value, and AlbVPreguntaEnvases is non-zero.
                        If TerceroEnvases And Extensiones.A_Integer(_core.ParametroConfiguracion("AlbVPreguntaEnvases")) <> 0 Then
                            ' The loop ends only when the selection screen returns an empty code.
                            ' Each accepted envase and quantity is added to the note before the
                            ' next selection.
                            Do
                                '   Sólo envases cuyo control NO sea desechable
                                '   Entiendo que envases desechables, pertecen a los pactados en epigrafes.
                                '   No debe darse partes de entrada en estos casos, llevan la cantidad de origen.
                                Dim SqlDesechables As String = "(CH_DESECHABLE=0 OR CH_DESECHABLE IS NULL) AND {OmitirAnulados}"
                                ' The filter limits the choice to envases not marked disposable,
                                ' treating a NULL flag as not disposable.
                                Dim Envase As String = _core.Empresa.Envases.WinPantallaSeleccionarCodigo("{Codigo},{Nombre}", , , SqlDesechables)
                                If Envase <> "" Then
                                    Dim Unidades As String = ""
                                    ' Cancelling the quantity box skips this envase but keeps the
                                    ' loop going.
                                    If StrInputBox("Nº de uds del envase '" & Envase & "':", Unidades, True, False, "", False, False, False, False) Then
                                        ' A quantity that CInt cannot convert raises an exception.
                                        ' That exception ends the whole method through the Catch,
                                        ' which returns False.
                                        Dim UnidadesN As Integer = CInt(Unidades)
                                        _core.Empresa.Envases.PonEnvaseEnAlbaran(CodPedido, Envase, UnidadesN)
                                        ' This records that at least one envase was added during
                                        ' this call. It decides whether punto verde is
                                        ' recalculated later.
                                        EnvasesOK = True
                                    End If
                                Else
                                    Exit Do
                                End If
                            Loop
                        End If

                        Dim CodVerde As String = _core.Empresa.Terceros.ValorCampo_s(Tercero, "COD_VERDE", False)
                        ' A tercero with COD_VERDE always gets envases assigned from that code.
                        ' Otherwise, punto verde is recalculated only when envases were entered in
                        ' this call.
                        If CodVerde <> "" Then
                            _core.Empresa.Envases.AsignaEnvasesAlbaran(CodVerde, CodPedido, True)
                        Else
                            If EnvasesOK Then
                                _core.Empresa.Envases.PuntoVerde.AlbVCalcular(CodPedido)
                            End If
                        End If
                        Return True

                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Links the order to an access that has no exit time yet. Returns True when the
                ''' existing access is kept or a new one is saved, and idAcceso returns the chosen
                ''' id. An idAcceso above 0 on entry skips the question about replacing an existing
                ''' access, but the selection grid is still shown.
                ''' </summary>
                Public Function RegistrarAcceso(ByVal codPedido As String, Optional ByRef idAcceso As Integer = 0) As Boolean
                    Try
                        'Compruebo si tiene un acceso todavía sin cerrar
                        Dim AccesoActual As String = ValorCampo_s(codPedido, "IdAcceso", False)
                        ' A non-numeric or zero IdAcceso is treated as no access assigned.
                        If IsNumeric(AccesoActual) AndAlso CInt(AccesoActual) <> 0 Then
                            If idAcceso > 0 Then
                                'Continuo, reemplazo el acceso
                            Else
                                If MsgBox("El documento " & codPedido & " ya tiene el IdAcceso asignado: " & AccesoActual & vbCrLf & "¿Desea cambiarlo?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                    ' Keeping the current access returns its id through idAcceso
                                    ' without opening the grid.
                                    idAcceso = CInt(AccesoActual)
                                    Return True
                                End If
                            End If
                        Else
                            'Sin acceso asignado: continúo para seleccionarlo
                        End If


                        ' Only accesses still open are listed, meaning HoraSalida is null. The
                        ' newest entry is listed first.
                        Dim sql As String = "SELECT * FROM V_Accesos WHERE HoraSalida IS NULL ORDER BY HoraEntrada DESC"
                        Dim drTipoAcceso As DataRow = Nothing

                        DorraLor.XtraGridManager.MostrarGrid_Seleccion("Seleccione acceso:", _DB, sql,,, "AccesoSel", "Evdebex",, ,
                                                                    drTipoAcceso)
                        ' The grid leaves the row as Nothing when the user selects nothing, which
                        ' counts as a cancel.
                        If drTipoAcceso Is Nothing Then
                            DarMensaje("Cancelado")
                            Return False
                        End If
                        ' The id is taken from the first column of the selected row of V_Accesos.
                        idAcceso = Extensiones.A_Integer_O(drTipoAcceso(0))

                        'Grabo
                        If Actualizar(codPedido, {"IdAcceso"}, {idAcceso}) Then
                            DarMensaje("Acceso OK:" & idAcceso)
                            Return True
                        Else
                            MsgBox("Error actualizando IdAcceso")
                        End If
                        ' This point is reached only when saving IdAcceso failed.
                        Return False
                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function


                ''' <summary>
                ''' Finds the order closed with this delegation, year, series and number, then moves
                ''' it to NuevoNumero. A NuevoNumero above 0 on entry is written without any prompt
                ''' or availability check; 0 or less makes the user choose a free number.
                ''' </summary>
                Public Function CambiarNumAlbaran(ByVal Delegacion As String, ByVal Serie As String, ByVal Ejercicio As String, ByVal Numero As Integer, ByRef NuevoNumero As Integer) As Boolean
                    Try
                        Dim sql As String = "SELECT COD_PEDIDO FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE SIGES_CDDELEGA='" & Replace(Delegacion, "'", "''") & "' AND SIGES_CDEJERCI='" & Replace(Ejercicio, "'", "''") & "' AND SIGES_CDSERIE='" & Replace(Serie, "'", "''") & "' AND SIGES_CDNUMERO=" & Numero
                        Dim CodPedido As String = _DB.DimeValorCampo(sql)
                        ' No order with that number means there is nothing to renumber, so False
                        ' is returned.
                        If CodPedido = "" Then
                            MsgBox("No encontrado el pedido DELEG:'" & Delegacion & "', EJERC:'" & Ejercicio & "', SERIE='" & Serie & "', NUMERO='" & Numero)
                            Return False
                        End If

                        ' Any answer that converts to zero or less asks again.
                        While NuevoNumero <= 0
                            NuevoNumero = Extensiones.A_Integer(InputBox("Nuevo número de albarán del pedido '" & CodPedido & "':", DefaultResponse:=Numero))
                            ' Entering the current number means no change: True is returned
                            ' without an update.
                            If NuevoNumero = Numero Then Return True

                            sql = "SELECT COD_PEDIDO FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE SIGES_CDDELEGA='" & Replace(Delegacion, "'", "''") & "' AND SIGES_CDEJERCI='" & Replace(Ejercicio, "'", "''") & "' AND SIGES_CDSERIE='" & Replace(Serie, "'", "''") & "' AND SIGES_CDNUMERO=" & NuevoNumero
                            Dim NoDisponible As String = _DB.DimeValorCampo(sql)
                            ' A number already used in the same delegation, year and series resets
                            ' NuevoNumero to 0, so the loop asks again.
                            If NoDisponible <> "" Then
                                MsgBox("El pedido '" & NoDisponible & "' ya estaba cerrado con el número de albarán " & NuevoNumero)
                                NuevoNumero = 0
                            End If
                        End While

                        ' The update targets the order found at the start by its COD_PEDIDO, so
                        ' only that header changes.
                        sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET SIGES_CDNUMERO=" & NuevoNumero & " WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "'"
                        If _DB.EjecutarSql(sql) Then
                            Return True
                        Else
                            MsgBox("Error actualizando número de albarán." & vbCrLf & sql)
                        End If
                        Return False

                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Builds the TERCERO_INTERNO fragment for the closing UPDATE from the value
                ''' already on the order and the TerceroInterno parameter. An empty result leaves
                ''' the column untouched. For example, with an existing "X", a parameter "Y" and
                ''' type CI, the user is prompted with "X" as the default.
                ''' </summary>
                Private Function DimeCondicionTerceroInterno(ByVal TipoTercero As String, ByVal TercInternoQueYaEstaba As String) As String
                    Try
                        Dim CondicionTerceroInterno As String = ""
                        Dim TerceroInterno As String = TercInternoQueYaEstaba
                        Dim TerceroInternoParam As String = _core.ParametroConfiguracion("TerceroInterno")
                        ' An existing value is kept untouched when it equals the parameter, or
                        ' when the parameter is "*" or empty.
                        If TerceroInterno <> "" Then
                            If TerceroInternoParam = TerceroInterno Then
                                Return ""       'Ok. Es el mismo
                            Else
                                ' A specific parameter different from the existing value prompts
                                ' only for CI and PI. Other types rewrite the existing value
                                ' unchanged.
                                If TerceroInternoParam <> "*" And TerceroInternoParam <> "" Then
                                    If TipoTercero = "CI" Then
                                        TerceroInterno = InputBox("Tercero interno que envía la mercancía:", DefaultResponse:=TerceroInterno)
                                    ElseIf TipoTercero = "PI" Then
                                        TerceroInterno = InputBox("Tercero interno que recibe la mercancía:", DefaultResponse:=TerceroInterno)
                                    End If
                                    If TerceroInterno <> "" Then CondicionTerceroInterno = ",TERCERO_INTERNO='" & Replace(TerceroInterno, "'", "''") & "'"
                                    Return CondicionTerceroInterno
                                End If
                                Return ""
                            End If
                        End If
                        ' With no existing value, a specific parameter is written directly without
                        ' asking.
                        If TerceroInternoParam <> "*" And TerceroInternoParam <> "" Then
                            CondicionTerceroInterno = ",TERCERO_INTERNO='" & Replace(TerceroInternoParam, "'", "''") & "'"
                            Return CondicionTerceroInterno
                        End If

                        ' A parameter of "*" or empty asks only for CI and PI types. For other
                        ' types TerceroInterno stays empty and no fragment is returned.
                        If TipoTercero = "CI" Then
                            TerceroInterno = InputBox("Tercero interno que envía la mercancía:", DefaultResponse:=TerceroInternoParam)
                        ElseIf TipoTercero = "PI" Then
                            TerceroInterno = InputBox("Tercero interno que recibe la mercancía:", DefaultResponse:=TerceroInternoParam)
                        End If

                        If TerceroInterno <> "" Then CondicionTerceroInterno = ",TERCERO_INTERNO='" & Replace(TerceroInterno, "'", "''") & "'"
                        Return CondicionTerceroInterno
                    Catch ex As Exception
                        ' On error an empty fragment is returned, so the close proceeds without
                        ' touching TERCERO_INTERNO.
                        MostrarError(ex)
                        Return ""
                    End Try
                End Function

                ''' <summary>
                ''' Accepts the number only when exactly one header row uses it. Any other count
                ''' raises this order's number by one and checks again, repeating until the number
                ''' is unique. For example, if two orders hold 58 this one becomes 59, and if 59 is
                ''' also taken it becomes 60. Numero returns the final value.
                ''' </summary>
                Private Function ComprueboNumeroAlbaran(ByVal CodPedido As String, ByVal Delegacion As String, ByVal Serie As String, ByVal Ejercicio As String, ByRef Numero As Integer) As Boolean
                    Try
                        Dim sql As String = "SELECT COUNT(COD_PEDIDO) FROM " & _core.Empresa.Docs.TablaAlbVCab
                        sql = sql & " WHERE SIGES_CDDELEGA='" & Replace(Delegacion, "'", "''") & "' AND SIGES_CDSERIE='" & Replace(Serie, "'", "''") & "' AND SIGES_CDEJERCI='" & Replace(Ejercicio, "'", "''") & "' AND SIGES_CDNUMERO=" & Numero
                        Dim ValoresCount() As Object = _DB.DimeValorCampos(sql)
                        ' An empty result from the count query shows the query and returns False
                        ' without renumbering.
                        If ValoresCount Is Nothing Then
                            MsgBox("ALBARAN NO ENCONTRADO" & vbCrLf & sql)
                            Return False
                        End If
                        Select Case _DB.A_Integer(ValoresCount(0))
                            Case 1
                                Return True
                            Case Else
                                ' The new number is written before recursing, so each recursive
                                ' call checks against the number already stored for this order.
                                If _DB.EjecutarSql("UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET SIGES_CDNUMERO=" & Numero + 1 & " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas("'")) Then
                                    Numero = Numero + 1
                                    Return ComprueboNumeroAlbaran(CodPedido, Delegacion, Serie, Ejercicio, Numero)
                                Else
                                    MsgBox("Error actualizando nº de albarán " & CodPedido)
                                    Return False
                                End If
                        End Select

                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Reports whether a header with this company, delegation, year, series and number
                ''' exists. NoComprobarCodPedido excludes one order, usually the one being checked.
                ''' RespCodPedido returns the order found, and a Numero of 0 returns False
                ''' immediately.
                ''' </summary>
                Public Function ExisteAlbV(ByVal Empresa As String, ByVal Delegacion As String, ByVal Ejercicio As String, ByVal Serie As String, ByVal Numero As Integer, Optional ByVal NoComprobarCodPedido As String = "", Optional ByRef RespCodPedido As String = "") As Boolean
                    Try
                        If Numero = 0 Then Return False

                        Dim sql As String = "SELECT COD_PEDIDO FROM " & _core.Empresa.Docs.TablaAlbVCab
                        sql = sql & " WHERE EMPRESA=" & Empresa.SQL_EntreComillas("'")
                        sql = sql & " AND SIGES_CDDELEGA=" & Delegacion.SQL_EntreComillas("'")
                        sql = sql & " AND SIGES_CDEJERCI=" & Ejercicio.SQL_EntreComillas("'")
                        sql = sql & " AND SIGES_CDSERIE=" & Serie.SQL_EntreComillas("'")
                        sql = sql & " AND SIGES_CDNUMERO=" & Numero.ToString
                        If NoComprobarCodPedido <> "" Then
                            ' Excluding the given order lets its own row be ignored, so only a
                            ' different order holding the number counts.
                            sql = sql & " AND COD_PEDIDO<>" & NoComprobarCodPedido.SQL_EntreComillas("'")
                        End If

                        RespCodPedido = _DB.DimeValorCampo(sql)
                        ' True means another order holds the number, and RespCodPedido names it.
                        If RespCodPedido <> "" Then
                            Return True
                        End If

                        Return False

                    Catch ex As Exception
                        MostrarError(ex)
                        Return False
                    End Try
                End Function


            End Class


        End Class


    End Class

End Class
