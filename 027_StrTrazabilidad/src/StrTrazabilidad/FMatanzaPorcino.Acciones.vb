' Event handlers of the pig-slaughter form that register a batch ("partida") in TB_MAQ_PARTIDAS,
' attach deduction incidents to it, recompute article codes and open the maquila liquidation, plus
' grid, report and selector buttons. Most handlers start from DimeTerceroPartidaActual, which
' supplies the supplier, batch and centre codes. They then query or insert through _Sesion.Db
' against _TablaMat and fixed TB_ tables. Order matters: MeIncNueva refuses to work until
' GenerarPartida has inserted the TB_MAQ_PARTIDAS row for that supplier, batch and centre.
' BLiqMaquila calls GenerarPartida itself and opens the liquidation only when it returns True.
Namespace StrTrazabilidad
Partial Public Class FMatanzaPorcino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one TB_MAQ_PARTIDAS row for the current supplier and batch and returns True when the
    ''' row is inserted, or when the "*" centre batch already exists. It returns False on every
    ''' cancel, duplicate or failure. Centre data comes from the chosen farm, and any field still
    ''' empty is filled from the supplier record. An exception is shown with MostrarError and leaves
    ''' the result False.
    ''' </summary>
    Private Function GenerarPartida() As Boolean
        Try
            Dim SQL, Clave, Dades, NomGranja, NrsGranja, Propietario, CodTerc, CodTipoTerc, Poblacion, Provincia, CdPostal, Partida, CodCentro As String
            Dim N_Cochinos As Integer
            Dim FechaPartida As Date
            Dim GuiaAveria, ResponsableExplo, DniExplo, Maquila As String
            Dim dj As Object()

            ' Every text field starts as "" because later steps test for "" to decide whether to
            ' take the value from the centre row or from the supplier row. Each Exit Function
            ' below returns this False.
            GenerarPartida = False
            NomGranja = ""
            NrsGranja = ""
            Maquila = ""
            CodTipoTerc = ""
            Propietario = ""
            Poblacion = ""
            Provincia = ""
            CdPostal = ""
            GuiaAveria = ""
            ResponsableExplo = ""
            DniExplo = ""
            CodTerc = ""
            Partida = ""
            CodCentro = ""

            ' The three strings passed here are then used as the supplier, batch and centre. If no
            ' current supplier and batch can be obtained, nothing is asked or written.
            If Not (DimeTerceroPartidaActual(CodTerc, Partida, CodCentro) = True) Then Exit Function

            ' The supplier plus batch condition is reused for the date lookup and for the
            ' duplicate check in TB_MAQ_PARTIDAS.
            Clave = " COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida) & " "

            Dades = _Sesion.Db.DimeValorCampo("SELECT FECHA FROM " & _TablaMat & " WHERE " & Clave)
            Dim FechaEncontrada As Boolean = False
            ' The batch date is taken from the slaughter table when that query returns something
            ' IsDate accepts; otherwise the user is asked for it.
            If IsDate(Dades) Then
                FechaPartida = Dades
                FechaEncontrada = True
            End If

            If Not (FechaEncontrada) Then
                ' The prompt is prefilled with the system date in short-date form. The accepted
                ' text replaces Dades, and CDate throws on unparsable input, which ends in the
                ' Catch with False.
                Dades = Format(_ST.Core.DimeFecha, "d")
                If Not (SW.Util.StrInputBox("Fecha: dd/MM/yyyy", Dades, False, True, "") = True) Then
                    MsgBox("Cancelado")
                    Exit Function
                End If

                FechaPartida = CDate(Dades)
            End If

            ' With this parameter set, no farm is asked for: the batch is keyed to centre "*",
            ' N_GUIA stays "", N_COCHINOS stays 0, and the farm fields come only from the supplier
            ' record.
            If _ST.Core.ParametroConfiguracion("LiqNoPreguntaGranja").A_Boolean Then
                CodCentro = "*"

                'será el de fecha máxima en mat_traspasa_pre
                If ClMatanzaPorcino.Liquidaciones.Partidas.Existe(CodTerc, Partida, CodCentro) Then
                    SW.Util.DarMensaje("La partida ya estaba generada")
                    Return True
                End If
            Else
                If CodCentro = "" Then
                    'Busco la granja
                    Dim NuevoCentro As String = ""
                    Dim CodTipoCentro As String = ""
                    ' Each pass either ends with a non-empty CodCentro, which stops the loop, or
                    ' leaves the function, so in practice the body runs once.
                    Do While CodCentro = ""
                        SQL = "SELECT COD_CENTRO,COD_TIPO,NOMBRE,N_REG_SANITARIO,RESPONSABLE_EXPLO,DNI_EXPLO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc) & " ORDER BY NOMBRE,COD_TIPO,COD_CENTRO"
                        ' CodTipoTerc is passed into the selection call and afterwards used as the
                        ' COD_TIPO filter for the chosen centre, so it must carry the type of the
                        ' selected row.
                        CodCentro = _ST.Core.Utilidades.Seleccionar(Nothing, SQL, "Seleccione GRANJA", False, Nothing, CodTipoTerc)
                        If CodCentro = "" Then
                            If MsgBox("Desea dar de alta un nuevo centro para la granja?", vbYesNo) = vbYes Then
                                ' Ordered by code descending, so the first row returned holds the
                                ' highest existing centre code for this supplier and its type.
                                SQL = "SELECT COD_CENTRO,COD_TIPO FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc) & " ORDER BY COD_CENTRO DESC"
                                dj = _Sesion.Db.DimeValorCampos(SQL)
                                If dj Is Nothing Then
                                    ' A supplier with no centres gets "01" and an empty type.
                                    NuevoCentro = "01"
                                    CodTipoCentro = ""
                                Else
                                    ' For example, a highest code of "07" becomes 7 + 1 and is
                                    ' formatted as "08". A non-numeric highest code leaves
                                    ' NuevoCentro as "", while the type is still copied.
                                    If IsNumeric(dj(0).ToString) Then NuevoCentro = Format(dj(0).ToString.A_Integer + 1, "00")
                                    CodTipoCentro = dj(1).ToString
                                End If

                                ' Opens a record editor on the centres table with supplier, code
                                ' and type prefilled. The batch is not created in this call; the
                                ' user must run the generation again, and the function returns
                                ' False.
                                Dim fe As New SW.FEdRegistro
                                SQL = "SELECT COD_TERCERO,COD_CENTRO,COD_TIPO,NOMBRE,POBLACION,PROVINCIA,N_REG_SANITARIO FROM " & _ST.Core.Empresa.TablaCentros
                                fe.AsignaValorPorDefecto("COD_TERCERO", CodTerc)
                                fe.AsignaValorPorDefecto("COD_CENTRO", NuevoCentro)
                                fe.AsignaValorPorDefecto("COD_TIPO", CodTipoCentro)
                                fe.NuevoRegistro(_Sesion.Db, SQL, "NUEVO CENTRO")

                                MsgBox("REPITA LA OPERACIÓN DE GENERACIÓN DE PARTIDA")

                                Exit Function
                            Else
                                MsgBox("Registro de partida cancelado")
                                Exit Function
                            End If
                        End If

                        SQL = "SELECT NOMBRE,N_REG_SANITARIO,CONTACTO,POBLACION,PROVINCIA,CDPOSTAL,RESPONSABLE_EXPLO,DNI_EXPLO FROM " & _ST.Core.Empresa.TablaCentros
                        SQL = SQL & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro) & " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(CodTipoTerc)
                        dj = _Sesion.Db.DimeValorCampos(SQL)

                        ' If no centre row matches this code and type, the farm fields stay "" and
                        ' are filled from the supplier record further down.
                        If Not (dj Is Nothing) Then
                            NomGranja = dj(0).ToString
                            NrsGranja = dj(1).ToString
                            Propietario = dj(2).ToString
                            Poblacion = dj(3).ToString
                            Provincia = dj(4).ToString
                            CdPostal = dj(5).ToString
                            ResponsableExplo = dj(6).ToString
                            DniExplo = dj(7).ToString
                        End If
                    Loop
                End If

                ' Prevents a second TB_MAQ_PARTIDAS row for the same supplier, batch and centre.
                ' Dades receives the centre code already registered.
                SQL = "SELECT COD_CENTRO FROM TB_MAQ_PARTIDAS WHERE " & Clave & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)
                Dades = _Sesion.Db.DimeValorCampo(SQL)

                If Not (Dades = "") Then
                    MsgBox("Ya está registrada la partida con la granja " & Dades)
                    Exit Function
                End If

                ' An empty answer, which is also what InputBox gives on Cancel, aborts the
                ' generation.
                GuiaAveria = InputBox("Número de guía")
                If GuiaAveria = "" Then
                    MsgBox("CANCELADO")
                    Exit Function
                End If


                N_Cochinos = InputBox("Nº COCHINOS").A_Integer
            End If

            'Busco datos tercero
            SQL = "SELECT NOMBRE,COD_TIPO_DEFECTO,N_REG_SANITARIO,CONTACTO,POBLACION,PROVINCIA,CDPOSTAL FROM " & _ST.Core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc)
            dj = _Sesion.Db.DimeValorCampos(SQL)
            If Not (dj Is Nothing) Then
                If Maquila = "" Then Maquila = dj(0).ToString
                If CodTipoTerc = "" Then CodTipoTerc = dj(1).ToString
                If NomGranja = "" Then NomGranja = Maquila
                If NrsGranja = "" Then NrsGranja = dj(2).ToString
                If Propietario = "" Then Propietario = dj(3).ToString
                If Poblacion = "" Then Poblacion = dj(4).ToString
                If Provincia = "" Then Provincia = dj(5).ToString
                If CdPostal = "" Then CdPostal = dj(6).ToString
            End If

            ' NuevoRegistro receives alternating field names and already-formatted values,
            ' separated by tabs. Text goes through PonComillas, dates through A_Fecha, and
            ' N_COCHINOS is appended as a bare integer.
            SQL = "COD_TERCERO" & vbTab & _Sesion.Db.SQL.PonComillas(CodTerc)
            SQL = SQL & vbTab & "PARTIDA" & vbTab & _Sesion.Db.SQL.PonComillas(Partida)
            SQL = SQL & vbTab & "COD_CENTRO" & vbTab & _Sesion.Db.SQL.PonComillas(CodCentro)
            SQL = SQL & vbTab & "NOMBRE" & vbTab & _Sesion.Db.SQL.PonComillas(Maquila)
            SQL = SQL & vbTab & "TIPO_TERCERO" & vbTab & _Sesion.Db.SQL.PonComillas(CodTipoTerc)
            SQL = SQL & vbTab & "GRANJA" & vbTab & _Sesion.Db.SQL.PonComillas(NomGranja)
            SQL = SQL & vbTab & "NRS_GRANJA" & vbTab & _Sesion.Db.SQL.PonComillas(NrsGranja)
            SQL = SQL & vbTab & "PROPIETARIO" & vbTab & _Sesion.Db.SQL.PonComillas(Propietario)
            SQL = SQL & vbTab & "N_COCHINOS" & vbTab & N_Cochinos
            SQL = SQL & vbTab & "POBLACION" & vbTab & _Sesion.Db.SQL.PonComillas(Poblacion)
            SQL = SQL & vbTab & "PROVINCIA" & vbTab & _Sesion.Db.SQL.PonComillas(Provincia)
            SQL = SQL & vbTab & "CDPOSTAL" & vbTab & _Sesion.Db.SQL.PonComillas(CdPostal)
            SQL = SQL & vbTab & "FECHA" & vbTab & _Sesion.Db.SQL.A_Fecha(FechaPartida)
            SQL = SQL & vbTab & "USUARIO" & vbTab & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
            ' The creation timestamp is the current moment; FECHA is the batch date resolved
            ' above.
            SQL = SQL & vbTab & "FECHA_CREA" & vbTab & _Sesion.Db.SQL.A_Fecha(Now, True)
            SQL = SQL & vbTab & "N_GUIA" & vbTab & _Sesion.Db.SQL.PonComillas(GuiaAveria)
            SQL = SQL & vbTab & "RESPONSABLE_EXPLO" & vbTab & _Sesion.Db.SQL.PonComillas(ResponsableExplo)
            SQL = SQL & vbTab & "DNI_EXPLO" & vbTab & _Sesion.Db.SQL.PonComillas(DniExplo)


            ' A False result from the insert falls through to the end with the function value
            ' still False.
            If _Sesion.Db.NuevoRegistro("TB_MAQ_PARTIDAS", SQL) Then
                SW.Util.DarMensaje("OK")
                Return True
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    Private Sub BGenPartida_Click(sender As Object, e As EventArgs) Handles BGenPartida.Click

        GenerarPartida()

    End Sub

    Private Sub CoTransformacionTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTransformacionTipo.SelectedIndexChanged
        Try
            ' Indices 0 and 1 get an explanatory tooltip, and 2 clears it. Any other index,
            ' including -1 when nothing is selected, leaves the previous tooltip in place.
            Select Case CoTransformacionTipo.SelectedIndex
                Case 0
                    ToolTip1.SetToolTip(CoTransformacionTipo, "Misma fecha de matanza y de transformación")

                Case 1
                    ToolTip1.SetToolTip(CoTransformacionTipo, "Distinta fecha de matanza y de transformación")

                Case 2
                    ToolTip1.SetToolTip(CoTransformacionTipo, "")

            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BEditar_Click(sender As Object, e As EventArgs) Handles BEditar.Click
        Try
            ' The first column of the current grid row is taken as the record ID. Without a
            ' current row nothing happens.
            Dim dv As DataRow = _StrGrid.FilaActual
            If Not (dv Is Nothing) Then
                Dim Id As String = dv.Item(0).ToString
                ClMatanzaPorcino.EditarRegistro(Id, _TablaMat)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BNuevo_Click(sender As Object, e As EventArgs) Handles BNuevo.Click
        ClMatanzaPorcino.NuevoRegistro(_TablaMat)
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Close()
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        _StrGrid.Copiar(False, False)
    End Sub

    Private Sub BImprimir_Click(sender As Object, e As EventArgs) Handles BImprimir.Click
        _StrGrid.ImprimirIndicandoColumnas(, , , _PS)
    End Sub

    Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
        ' Opens the article picker and writes the chosen code into TCodArticulo.
        StrT.Datos.Articulos.Seleccionar(TCodArticulo, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
        ' Opens the supplier picker, which shows the listed columns and writes the chosen code
        ' into TCodTercero.
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCodTercero, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub

    Private Sub BFecha_0_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click
        SW.Util.MostrarCalendario(TFecha_0, "")
    End Sub

    Private Sub BFecha_1_Click(sender As Object, e As EventArgs) Handles BFecha_1.Click
        SW.Util.MostrarCalendario(TFecha_1, "")
    End Sub

    ' The articles of the batch in view by its supplier's change type, as MeSeleccionaActArticulos does for the selection.
    Private Sub BActArticulos_Click(sender As Object, e As EventArgs) Handles BActArticulos.Click
        ' The batch is passed with an empty ID, so the update is scoped by supplier and batch. The
        ' `& ""` turns a missing TB_TERC_MATANZA row into an empty change type, which is still
        ' passed on. MeSeleccionaActArticulos instead skips such suppliers and counts them. The
        ' list is refreshed afterwards so the new codes show.
        Try
            Dim t As String = "", p As String = "", i As String = ""
            If Not DimeTerceroPartidaActual(t, p, i) Then Exit Sub
            Dim TipoCambioArt As String = ConsultaValor(_Sesion.Db, "SELECT TIPO_CAMBIO_ART FROM TB_TERC_MATANZA WHERE COD_TERCERO=@p0", t) & ""
            MsgBox(ClMatanzaPorcino.ActualizaCodigoArticulos(_TablaMat, TipoCambioArt, t, p, "") & " REGISTROS ACTUALIZADOS")
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub LGenericosNumero_Click(sender As Object, e As EventArgs) Handles LGenericosNumero.Click
        Try
            Dim SQL As String
            Dim Condicion As String

            SQL = "SELECT * FROM TB_MATANZA_GENERICOS WHERE FECHA IS NOT NULL"

            ' An empty condition from CondicionFechas stops the handler without showing a list.
            ' The condition is appended right after the IS NOT NULL clause, so it has to bring its
            ' own leading connector.
            Condicion = _Sesion.Db.SQL.CondicionFechas("FECHA", TFechaTransfIni.Text, TFechaTransfFin.Text, True, False)
            If (Condicion = "") Then Exit Sub

            SQL = SQL & Condicion

            SQL = SQL & " ORDER BY FECHA DESC"

            Dim fg As New SW.FGrDatos
            fg.MostrarLista(_Sesion.Db, SQL, "LISTA DE GENERICOS", False, True, True, False, True, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub StrInformesMenuItem_Click(sender As Object, e As EventArgs) Handles StrInformesMenuItem.Click
        Try
            ' The report picker receives the filter of the current form state built by DimeFiltro,
            ' under the "MT" report group.
            Dim Filtro As String = DimeFiltro("M")
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("MT", Filtro)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeSeleccionaActArticulos_Click(sender As Object, e As EventArgs) Handles MeSeleccionaActArticulos.Click

        Try
            ' A non-zero SoloVisualiza parameter blocks the update before any row is read, and
            ' PuedoCambiarSeleccion is a second gate.
            If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer Then SW.Util.DarMensaje("No tiene permisos") : Exit Sub
            If Not (PuedoCambiarSeleccion()) Then Exit Sub
            Dim SQL, IdCab, CodTerc, TipoCambioArt, Msg As String
            Dim reg, sinTipoCambio As Integer

            Msg = ""
            ' Each selected row is handled on its own: its ID gives the supplier, and that
            ' supplier's change type drives ActualizaCodigoArticulos for that single ID with an
            ' empty batch. IDs whose supplier lookup returns "" are skipped without being counted.
            For Each dj As DataRow In Seleccion.Rows
                IdCab = dj.Item(0).ToString
                SQL = "SELECT COD_TERCERO FROM " & _TablaMat & " WHERE ID='" & IdCab & "'"
                CodTerc = _Sesion.Db.DimeValorCampo(SQL)
                If Not (CodTerc = "") Then
                    SQL = "SELECT TIPO_CAMBIO_ART FROM TB_TERC_MATANZA WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc)
                    Dim dd As Object() = _Sesion.Db.DimeValorCampos(SQL)
                    If dd Is Nothing Then
                        sinTipoCambio += 1
                        ' The supplier code is appended once per affected row, so a supplier with
                        ' several selected rows appears several times.
                        Msg = Msg & vbCrLf & CodTerc
                    Else
                        TipoCambioArt = dd(0).ToString
                        ' The counts returned per row are summed. For example, rows updating 4 and
                        ' 5 records, plus one row without a change type, report "9 REGISTROS
                        ' ACTUALIZADOS" and then a notice of 1 row.
                        reg = reg + ClMatanzaPorcino.ActualizaCodigoArticulos(_TablaMat, TipoCambioArt, CodTerc, "", IdCab)
                    End If
                End If
            Next

            MsgBox(reg & " REGISTROS ACTUALIZADOS")
            If sinTipoCambio > 0 Then
                MsgBox("Había " & sinTipoCambio & " registros donde el proveedor no tiene asignado tipo de cambio de artículo" & vbCrLf & Msg)
            End If
            RellenaLV()

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeIncEvdebex_Click(sender As Object, e As EventArgs) Handles MeIncEvdebex.Click

        ' Opens the maintenance screen for the incidence catalogue read by MeIncNueva.
        _ST.Core.Empresa.Produccion.Incidencias.WinPantallaMaestro()

    End Sub

    Private Sub MeImprimirOreos_Click(sender As Object, e As EventArgs)
        Try

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeIncNueva_Click(sender As Object, e As EventArgs) Handles MeIncNueva.Click
        ' Records one deduction incident against a batch already registered in TB_MAQ_PARTIDAS for
        ' the current supplier, batch and centre. The user picks the incident type, units, kilos,
        ' price and affected carcasses, and the importe is computed and stored with CH_DESCONTAR
        ' set to 1.
        Try
            Dim CodTerc, Partida, Clave As String
            Dim NumIncidencia, NumUnidades As Integer
            Dim Kgs, Precio, Importe As Double
            Dim SQL, res As String
            Dim dj As Object()
            Dim CodCentro, Granja, TipoTercero, numCanales As String

            CodTerc = ""
            Partida = ""
            CodCentro = ""

            If Not (DimeTerceroPartidaActual(CodTerc, Partida, CodCentro) = True) Then
                MsgBox("Seleccione tercero y partida")
                Exit Sub
            End If

            ' A centre is required here because incidents are keyed by supplier, batch and centre.
            If CodCentro = "" Then MsgBox("Seleccione granja") : Exit Sub

            Clave = " COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc) & " AND PARTIDA =" & _Sesion.Db.SQL.PonComillas(Partida) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)
            SQL = "SELECT COD_LIQ,TIPO_TERCERO,COD_CENTRO,GRANJA FROM TB_MAQ_PARTIDAS WHERE " & Clave

            dj = _Sesion.Db.DimeValorCampos(SQL)

            ' Without the TB_MAQ_PARTIDAS row written by GenerarPartida there is nothing to attach
            ' the incident to. That row also supplies TIPO_TERCERO and GRANJA.
            If dj Is Nothing Then
                MsgBox("Debe registrar la partida")
                Exit Sub
            End If

            TipoTercero = dj(1).ToString
            Granja = dj(3).ToString

            'TB_INCIDENCIAS_EVDEBEX
            SQL = "SELECT * FROM TB_INCIDENCIAS_EVDEBEX WHERE CH_PESADA_RECEPCION=1 ORDER BY INCIDENCIA"
            Dim desc As String = ""

            res = _ST.Core.Utilidades.Seleccionar(Nothing, SQL, "SELECCIONE INCIDENCIA", False, Nothing, desc)

            If res = "" Then Exit Sub

            ' Incident numbers run per supplier, batch and centre: none so far gives 1, and a
            ' highest of 3 gives 4.
            SQL = "SELECT NUM_INCIDENCIA FROM TB_MAQ_INCIDENCIAS WHERE " & Clave & " ORDER BY NUM_INCIDENCIA DESC"
            dj = _Sesion.Db.DimeValorCampos(SQL)

            If dj Is Nothing Then
                NumIncidencia = 1
            Else
                NumIncidencia = _Sesion.Db.A_Integer(dj(0)) + 1
            End If

            'ajusta Desc y Precio de las tablas segun UND seleccionada
            Dim n As String = ""
            ' Cancelling the units prompt leaves NumUnidades at 0, which zeroes the default kilos
            ' below.
            If SW.Util.StrInputBox("UDS", n) = True Then NumUnidades = n.A_Integer

            n = ""
            Dim P As String = ""

            SQL = "SELECT KG_DTO,PRECIO_DTO FROM TB_INCIDENCIAS_EVDEBEX WHERE COD_INCIDENCIA=" & _Sesion.Db.SQL.PonComillas(res)
            dj = _Sesion.Db.DimeValorCampos(SQL)

            If Not (dj Is Nothing) Then
                Kgs = _Sesion.Db.A_Double(dj(0))
                P = dj(1).ToString
            End If

            ' The suggested kilos scale the catalogue kilos per unit. For example, KG_DTO 2.5 with
            ' 4 units suggests 10.
            Kgs = Kgs * NumUnidades

            n = Kgs.ToString
            ' Both prompts start from the catalogue values. Accepted text is converted with CDbl,
            ' so an empty or non-numeric entry throws, the Catch reports it, and nothing is saved.
            ' A cancelled price leaves Precio at 0.
            If SW.Util.StrInputBox("KGS", n) = True Then Kgs = Format(CDbl(n), _ST.Core.FormatoPeso).A_Double
            If SW.Util.StrInputBox("PRECIO (EUR)", P) = True Then Precio = Format(CDbl(P), Gl_FormatoEur).A_Double

            ' Importe is kilos times price, rounded through Gl_FormatoEur. For example, 10 kg at
            ' 1.5 gives 15.
            Importe = Format(Kgs * Precio, Gl_FormatoEur).A_Double

            ' Free text, stored as entered in NUM_CANAL.
            numCanales = InputBox("NÚMEROS DE CANALES AFECTADAS")

            SQL = "COD_TERCERO" & vbTab & _Sesion.Db.SQL.PonComillas(CodTerc)
            SQL = SQL & vbTab & "PARTIDA" & vbTab & _Sesion.Db.SQL.PonComillas(Partida)
            SQL = SQL & vbTab & "NUM_INCIDENCIA" & vbTab & NumIncidencia
            SQL = SQL & vbTab & "INCIDENCIA" & vbTab & _Sesion.Db.SQL.PonComillas(res)
            SQL = SQL & vbTab & "DESCRIPCION" & vbTab & _Sesion.Db.SQL.PonComillas(desc)
            SQL = SQL & vbTab & "TIPO_TERCERO" & vbTab & _Sesion.Db.SQL.PonComillas(TipoTercero)
            SQL = SQL & vbTab & "COD_CENTRO" & vbTab & _Sesion.Db.SQL.PonComillas(CodCentro)
            SQL = SQL & vbTab & "GRANJA" & vbTab & _Sesion.Db.SQL.PonComillas(Granja)
            SQL = SQL & vbTab & "UDS" & vbTab & _Sesion.Db.SQL.A_Numero(NumUnidades)
            SQL = SQL & vbTab & "KGS" & vbTab & _Sesion.Db.SQL.A_Numero(Kgs)
            SQL = SQL & vbTab & "PRECIO" & vbTab & _Sesion.Db.SQL.A_Numero(Precio)
            SQL = SQL & vbTab & "IMPORTE" & vbTab & _Sesion.Db.SQL.A_Numero(Importe)
            SQL = SQL & vbTab & "NUM_CANAL" & vbTab & _Sesion.Db.SQL.PonComillas(numCanales)
            SQL = SQL & vbTab & "CH_DESCONTAR" & vbTab & "1"

            If _Sesion.Db.NuevoRegistro("TB_MAQ_INCIDENCIAS", SQL) Then
                SW.Util.DarMensaje("OK")
            Else
                MsgBox("ERROR GRABANDO")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub MeIncMostrar_Click(sender As Object, e As EventArgs) Handles MeIncMostrar.Click
        Try
            Dim Partida, CodTerc, CodCentro, SQL As String

            Partida = ""
            CodTerc = ""
            CodCentro = ""

            ' Lists every incident stored for the current supplier, batch and centre. Without a
            ' current supplier and batch, the click does nothing and shows no message.
            If DimeTerceroPartidaActual(CodTerc, Partida, CodCentro) = True Then

                If CodCentro = "" Then MsgBox("Seleccione granja") : Exit Sub

                SQL = "SELECT * FROM TB_MAQ_INCIDENCIAS WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerc) & " AND PARTIDA=" & _Sesion.Db.SQL.PonComillas(Partida) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)

                Dim fm As New SW.FGrDatos
                fm.MostrarLista(_Sesion.Db, SQL, "INCIDENCIAS", False, True, True, False, False, Nothing)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub TCentro_TextChanged(sender As Object, e As EventArgs) Handles TCentro.TextChanged

    End Sub

    Private Sub BIncidencias_Click(sender As Object, e As EventArgs) Handles BIncidencias.Click
        Try
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub RegistrarDecomisoMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrarDecomisoMenuItem.Click

        Try
            ' The first column of the current grid row is the slaughter record ID handed to the
            ' confiscation screen together with the form's slaughter type.
            Dim ds As DataRow = _StrGrid.FilaActual
            Dim Id As String
            If (ds Is Nothing) Then
                MsgBox("Seleccione elemento")
                Exit Sub
            Else
                Id = ds.Item(0).ToString
            End If

            If Id = "" Then SW.Util.DarMensaje("ID?") : Exit Sub

            If ClMatanzaPorcino.PantallaRegistrarDecomiso(Id, _TipoMat) Then SW.Util.DarMensaje("OK")

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BLiqMaquila_Click(sender As Object, e As EventArgs) Handles BLiqMaquila.Click

        Try
            Dim CodTerc, Partida As String
            ' These text boxes only gate the click and feed the invoice lookup and the liquidation
            ' form. GenerarPartida resolves its own supplier and batch through
            ' DimeTerceroPartidaActual.
            CodTerc = TCodTercero.Text
            Partida = TPartida.Text

            If CodTerc = "" Or Partida = "" Then MsgBox("Indique el tercero y la partida") : Exit Sub

            Dim fac As String

            ' The liquidation opens only when the batch exists or was just created, which is why
            ' GenerarPartida returns True for an already generated "*" batch.
            If GenerarPartida() Then

                ' An invoice already linked to this batch's maquila liquidation, for any centre,
                ' triggers a confirmation; answering No stops before the form opens.
                fac = ClMatanzaPorcino.Liquidaciones.Partidas.CodFraMaquila(CodTerc, Partida, "*")
                If fac <> "" Then
                    If MsgBox("La fra " & fac & " se corresponde con la liquidación de maquila de esta partida" & vbCrLf & "¿Desea continuar?", vbYesNo) = vbNo Then Exit Sub
                End If

                ' The liquidation form works on the same slaughter table and receives supplier and
                ' batch before it is shown modally.
                Dim f As New FMatPLiquidarMaquila(_TablaMat)
                f.z_Tercero = CodTerc
                f.z_Partida = Partida
                f.ShowDialog()

            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BTipoMat_Click(sender As Object, e As EventArgs) Handles BTipoMat.Click

        ' Opens the slaughter-type picker and writes the chosen code into TTipoMat.
        _Sesion.Matanza.Tipos.WinPantallaSeleccionar(TTipoMat, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")

    End Sub

    Private Sub TTipoMat_TextChanged(sender As Object, e As EventArgs) Handles TTipoMat.TextChanged

    End Sub

    Private Sub CambiarIncidenciaMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarIncidenciaMenuItem.Click

    End Sub
End Class
End Namespace
