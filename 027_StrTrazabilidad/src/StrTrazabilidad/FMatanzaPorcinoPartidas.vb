' Lists pig slaughter batches from TB_MAQ_PARTIDAS, filtered by third party, batch, date range,
' NRS_GRANJA and incidence, and offers actions on the selected rows. The filter text boxes are
' read by DimeFiltro. RellenaLv then turns that filter into the SQL that fills LV, and it runs on
' F5 and from the rebuild button. Picker buttons fill the filter boxes, and the batch and NRS
' pickers need a third party code first. The edit, delete, liquidation and incidence actions read
' the first selected row through DimeTerceroPartidaActual. Edit and delete re-run RellenaLv so
' that the list shows their changes.
Namespace StrTrazabilidad
Public Class FMatanzaPorcinoPartidas
    ''' <summary>
    ''' Created in Load and used there to call Enter_SelectAll on the whole form.
    ''' </summary>
    Private _Eventos As SW.Form.__Eventos
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns True once the list is filled. On an exception it shows the error and falls off the
    ''' end, so the function returns False. The order of the SELECT columns matters: other methods
    ''' read the list cells by index.
    ''' </summary>
    Private Function RellenaLv() As Boolean

        Try
            Dim Sql As String
            Dim Filtro As String
            Dim NReg As Long

            Sql = "SELECT DISTINCT P.COD_TERCERO AS Tercero,P.PARTIDA AS Partida"
            Sql = Sql + ",P.TIPO_TERCERO AS Tipo,P.NOMBRE AS Nombre,P.COD_CENTRO AS Centro"
            Sql = Sql + ",P.GRANJA AS Granja,P.NRS_GRANJA AS Nrs_granja"
            Sql = Sql + ",P.POBLACION AS Poblacion,P.PROVINCIA AS Provincia"
            Sql = Sql + ",N_COCHINOS AS N_Cochinos,N_GUIA AS Guia,FECHA AS Fecha,COD_LIQ AS Liquidacion"
            Sql = Sql + " FROM TB_MAQ_PARTIDAS P"

            ' The join is added only when an incidence is typed, because only then does DimeFiltro
            ' emit a condition on alias I. The two must change together or the WHERE names an
            ' unknown alias. DISTINCT merges the repeated rows the LEFT JOIN yields when a batch
            ' has several incidences.
            If Me.TIncid.Text <> "" Then
                Sql = Sql + " LEFT JOIN TB_MAQ_INCIDENCIAS I"
                Sql = Sql + " ON I.COD_TERCERO=P.COD_TERCERO AND I.PARTIDA=P.PARTIDA AND I.COD_CENTRO=P.COD_CENTRO"
            End If
            Filtro = DimeFiltro()
            ' DimeFiltro has already stripped a leading "AND ", so WHERE can be prefixed directly.
            ' An empty filter leaves no WHERE and lists every batch.
            If Filtro <> "" Then Sql = Sql + " WHERE " + Filtro
            Sql = Sql + " ORDER BY P.COD_TERCERO"

            Me.LV.Items.Clear()
            Me.LInfo.Text = "Filtrando.."

            ' The returned count of loaded rows is what LInfo shows.
            NReg = _Sesion.Db.LV_Rellenar(Me.LV, Sql, Nothing, Nothing, True, 0, True, False)

            Me.LInfo.Text = NReg.ToString + " registros"

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Reads only the first selected row. The indices follow the SELECT in RellenaLv: cell 1 is
    ''' PARTIDA and cell 12 is COD_LIQ, the thirteenth column. Reordering that SELECT means updating
    ''' them. With no selection it shows a message and returns False. On an exception it also
    ''' returns False, leaving the ByRef outputs as they were passed.
    ''' </summary>
    Private Function DimeTerceroPartidaActual(ByRef Tercero As String, ByRef Partida As String, Optional ByRef Liquidacion As String = "") As Boolean
        Try

            If Me.LV.SelectedItems.Count > 0 Then
                Tercero = Me.LV.SelectedItems(0).Text
                Partida = Me.LV.SelectedItems(0).SubItems(1).Text
                Liquidacion = Me.LV.SelectedItems(0).SubItems(12).Text
                Return True
            Else
                SW.Util.DarMensaje("¿Partida?")

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try


    End Function
    ''' <summary>
    ''' F5 refreshes the list, and any exception here is swallowed silently.
    ''' </summary>
    Private Sub FMatanzaPorcinoPartidas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5

                    Me.RellenaLv()

            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Registers the F12 selection events on the date, incidence, third party, batch and NRS boxes.
    ''' </summary>
    Private Sub FMatanzaPorcinoPartidas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            _Eventos = New SW.Form.__Eventos
            _Eventos.Enter_SelectAll(Me)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFecha_0)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TFecha_1)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TIncid)

            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TCodTercero)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TPartida)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(Me.TNrs)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        Me.RellenaLv()
    End Sub

    Private Sub BFecha_0_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click
        SW.Util.MostrarCalendario(Me.TFecha_0, "")
    End Sub

    Private Sub BFecha_1_Click(sender As Object, e As EventArgs) Handles BFecha_1.Click
        SW.Util.MostrarCalendario(Me.TFecha_1, "")
    End Sub

    ''' <summary>
    ''' Concatenates one condition per filter box, then trims and removes a leading "AND " in any
    ''' letter case. For example, a trimmed "AND X AND Y" becomes "X AND Y". The date and NRS
    ''' helpers are called even when their boxes are empty, so their own empty-input handling
    ''' decides whether they add anything. On an exception it returns "", which leaves the list
    ''' unfiltered.
    ''' </summary>
    Private Function DimeFiltro() As String
        Try
            Dim Filtro As String

            Filtro = ""

            If Me.TCodTercero.Text <> "" Then

                Filtro = _Sesion.Db.SQL.DimeFiltroSucesivo("P", "COD_TERCERO", Me.TCodTercero.Text, False, False, ";")
            End If

            If Me.TPartida.Text <> "" Then Filtro = Filtro + _Sesion.Db.SQL.DimeFiltroSucesivo("P", "PARTIDA", Me.TPartida.Text, False, False, ";")
            Filtro = Filtro + _Sesion.Db.SQL.CondicionFechas("P.FECHA", Me.TFecha_0.Text, Me.TFecha_1.Text, True, False)
            Filtro = Filtro + _Sesion.Db.SQL.DimeFiltroSucesivo("P", "NRS_GRANJA", Me.TNrs.Text, False, False, ";")

            If Me.TIncid.Text <> "" Then Filtro = Filtro + _Sesion.Db.SQL.DimeFiltroSucesivo("I", "INCIDENCIA", Me.TIncid.Text, False, False, ";")
            Filtro = Filtro.Trim
            ' The length check keeps Substring(0, 4) from throwing on filters shorter than four
            ' characters.
            If Filtro.Length > 3 Then
                If Filtro.Substring(0, 4).ToUpper = "AND " Then
                    Filtro = Filtro.Substring(4)
                End If
            End If

            Return Filtro
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try

    End Function

    Private Sub BCodTercero_Click(sender As Object, e As EventArgs) Handles BCodTercero.Click
        Try
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(Me.TCodTercero, True, False, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the typed third party and shows the returned text both in LTercero and as the box's
    ''' tooltip. Errors are swallowed, which can leave LInfo showing the searching message.
    ''' </summary>
    Private Sub TCodTercero_Leave(sender As Object, e As EventArgs) Handles TCodTercero.Leave
        Try
            Dim Nif As String = ""
            Dim Nombre As String = ""
            Dim CodTercero As String

            CodTercero = Me.TCodTercero.Text


            Me.LInfo.Text = "Buscando el cliente....."
            Me.LTercero.Text = _ST.Core.Empresa.Terceros.DimeNombre_y_mas(CodTercero, Nif, Nombre, "", "", "")
            Me.ToolTip1.SetToolTip(Me.TCodTercero, Me.LTercero.Text)
            Me.LInfo.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Offers the distinct batches of the typed third party within the current date range, and
    ''' writes the chosen one into TPartida.
    ''' </summary>
    Private Sub BPartida_Click(sender As Object, e As EventArgs) Handles BPartida.Click

        Dim SQL As String

        Try

            If Me.TCodTercero.Text <> "" Then
                ' Doubling single quotes keeps a code containing an apostrophe from ending the SQL
                ' literal early.
                SQL = "SELECT DISTINCT PARTIDA FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='" & Me.TCodTercero.Text.Replace("'", "''") & "'"
                SQL = SQL + _Sesion.Db.SQL.CondicionFechas("FECHA", Me.TFecha_0.Text, Me.TFecha_1.Text, True, False)

                Me.TPartida.Text = _Sesion.Db.WPantalla_SeleccionarUnDato(SQL, "Seleccione la PARTIDA del TERCERO", "")
            Else
                MsgBox("Escriba antes el código del tercero")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Only incidences flagged with CH_PESADA_RECEPCION=1 are offered, sorted by INCIDENCIA.
    ''' </summary>
    Private Sub BIncid_Click(sender As Object, e As EventArgs) Handles BIncid.Click
        Try
            Dim SQL As String
            SQL = "SELECT * FROM TB_INCIDENCIAS_EVDEBEX WHERE CH_PESADA_RECEPCION=1 ORDER BY INCIDENCIA"

            _ST.Core.Utilidades.Seleccionar(Me.TIncid, SQL, "Seleccione incidencia", True, Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
    Private Sub TSB_CopiarLista_Click(sender As Object, e As EventArgs) Handles TSB_CopiarLista.Click
        SW.Form.Control.LV.Copiar(Me.LV, True, False)
    End Sub
    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        SW.Form.Control.LV.Imprimir(Me.LV, "Partidas", "", "", Nothing)
    End Sub
    ''' <summary>
    ''' Opens the generic record editor on the selected batch's row, then re-fills the list.
    ''' </summary>
    Private Sub EditarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarToolStripMenuItem.Click
        Try
            Dim Tercero As String
            Dim Partida As String
            Dim SQL As String
            Dim F As SW.FEdRegistro
            Tercero = ""
            Partida = ""
            If DimeTerceroPartidaActual(Tercero, Partida) Then
                SQL = "SELECT * FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='" + Tercero.Replace("'", "''") + "' AND PARTIDA='" + Partida.Replace("'", "''") + "'"
                F = New SW.FEdRegistro
                F.EditarRegistro(_Sesion.Db, SQL, "", Nothing)

                Me.RellenaLv()

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, deletes every row matching the third party and batch pair. COD_CENTRO is
    ''' not in the condition, so rows of all centres with that pair go. The list is re-filled only
    ''' when EjecutarSql reports success.
    ''' </summary>
    Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click
        Try
            Dim Tercero As String
            Dim Partida As String
            Dim SQL As String

            Tercero = ""
            Partida = ""
            If DimeTerceroPartidaActual(Tercero, Partida) Then
                If MsgBox("¿Borro la partida actual?" + Tercero + "-" + Partida, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    SQL = "DELETE FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='" + Tercero.Replace("'", "''") + "' AND PARTIDA='" + Partida.Replace("'", "''") + "'"
                    If _Sesion.Db.EjecutarSql(SQL, False) Then
                        SW.Util.DarMensaje("OK")
                        Me.RellenaLv()
                    Else
                        MsgBox("Error borrando")
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other actions, this one acts on every selected row and prints one report per row.
    ''' Because of "Or True", the DX branch is always taken. Nothing is printed when the chosen
    ''' configuration has an empty Formato.
    ''' </summary>
    Private Sub ImprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        Try
            If _ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True Then
                Dim ConfImpresion As DrameZa.ControlImpresion.ConfiguracionImpresion
                ConfImpresion = _ST.Core.Utilidades.Informes.SeleccionaInformeDX("PR")
                If ConfImpresion.Formato <> "" Then
                    Dim I As Integer
                    Dim Tercero As String
                    Dim Partida As String
                    Dim Wh As String
                    I = 0
                    For Each Elemento As ListViewItem In Me.LV.SelectedItems
                        Tercero = Elemento.Text
                        Partida = (Elemento.SubItems(1).Text)
                        ' PonComillas quotes each value. The PR alias belongs to the report's own
                        ' query, not to the list's SELECT.
                        Wh = "PR.COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(Tercero) + " AND PR.PARTIDA=" + _Sesion.Db.SQL.PonComillas(Partida)

                        ' Only reports that ImprimirInformeDX says were printed add to the total
                        ' shown at the end.
                        If _ST.Core.Herramientas.StrInformes.ImprimirInformeDX(ConfImpresion, Wh, #1/1/1900#, False, Nothing, Nothing) Then
                            I = I + 1

                        End If
                    Next Elemento
                    MsgBox(CStr(I) + " IMPRESOS")

                End If
            Else

            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
    ''' <summary>
    ''' Opens the liquidation screen for the selected row's COD_LIQ cell. A blank cell means the
    ''' batch has no liquidation, and the user is told so.
    ''' </summary>
    Private Sub LiquidaciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LiquidaciónToolStripMenuItem.Click
        Try
            Dim Tercero As String
            Dim Partida As String
            Dim Liquidacion As String


            Tercero = ""
            Partida = ""
            Liquidacion = ""
            If DimeTerceroPartidaActual(Tercero, Partida, Liquidacion) Then
                If Liquidacion <> "" Then
                    ClMatanzaPorcino.Liquidaciones.PantallaEditar(Liquidacion)
                Else
                    MsgBox("NO HAY LIQUIDACION", MsgBoxStyle.OkOnly)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Offers the NRS values of the typed third party, narrowed to the typed batch when there is
    ''' one and to the date range. Errors are swallowed without a message.
    ''' </summary>
    Private Sub BNRS_Click(sender As Object, e As EventArgs) Handles BNRS.Click
        Try
            Dim SQL As String
            If Me.TCodTercero.Text <> "" Then
                SQL = "SELECT DISTINCT NRS_GRANJA FROM TB_MAQ_PARTIDAS WHERE COD_TERCERO='" + Me.TCodTercero.Text.Replace("'", "''") + "'"
                If Me.TPartida.Text <> "" Then
                    SQL = SQL + " AND PARTIDA='" + Me.TPartida.Text.Replace("'", "''") + "'"
                End If
                SQL = SQL + _Sesion.Db.SQL.CondicionFechas("FECHA", Me.TFecha_0.Text, Me.TFecha_1.Text, True, False)

                _ST.Core.Utilidades.Seleccionar(Me.TNrs, SQL, "Seleccione NRS", False, Nothing, "")
            Else
                MsgBox("Escriba antes el código del tercero")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the incidences of the selected third party and batch in a read-only style grid.
    ''' </summary>
    Private Sub IncidenciasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncidenciasToolStripMenuItem.Click
        Try
            Dim Tercero As String
            Dim Partida As String
            Dim SQL As String
            Dim F As SW.FGrDatos

            Tercero = ""
            Partida = ""
            If DimeTerceroPartidaActual(Tercero, Partida) Then
                SQL = "SELECT * FROM TB_MAQ_INCIDENCIAS WHERE COD_TERCERO='" + Tercero.Replace("'", "''") + "' AND PARTIDA='" + Partida.Replace("'", "''") + "'"
                F = New SW.FGrDatos
                F.MostrarLista(_Sesion.Db, SQL, "Incidencias", False, False, False, False, False, Nothing)

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
End Class
End Namespace
