' Lists settlement headers from TB_CABLIQ, joined to the company's third-party table, and offers
' printing, editing, deleting, exporting and reports on them. DimeFiltro turns the on-screen
' criteria into one WHERE fragment, which both RellenaLV and the reports menu use. RellenaLV
' builds the SELECT, fills LV with per-column totals and copies the totals row into the summary
' labels. Nothing is queried until the form has been activated, and activation itself does not
' load the list, so rows first appear when an option changes or the list is rebuilt. Row actions
' take the settlement code from the first column of the selected row.
Imports NorsaNia
Imports CalriRia
Imports StrExtensiones

Namespace StrTrazabilidad
Public Class FLiquidaciones
    'Indica el ultimo campo por el que se ha ordenado.
    Dim _Orden As Integer
    Dim _Eventos As SW.Form.__Eventos
    ''' <summary>
    ''' Set by Activated and never cleared. Until it is True, RellenaLV returns at once, so
    ''' CheckedChanged events raised while the form is built do not run queries.
    ''' </summary>
    Dim _FormActivado As Boolean

    Private Sub TSB_Cerrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cerrar.Click, CerrarToolStripMenuItem.Click
        Close()
    End Sub


    Private Sub FLiquidaciones_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        _FormActivado = True
    End Sub
    ''' <summary>
    ''' Hooks F12 selection onto the four date boxes and the third-party box. It also sets both
    ''' purchase dates to _ST.Core.Fecha in short-date format and leaves the slaughter dates empty.
    ''' It builds the headers but does not fill the list.
    ''' </summary>
    Private Sub FLiquidaciones_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Indica a que eventos se engancha.
        Try
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_0)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_1)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_2)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_3)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TTercero)

            _Eventos = New SW.Form.__Eventos
            _Eventos.KeyDown_TabConEnter(Me)
            _Eventos.Enter_SelectAll(Me)

            TFecha_0.Text = Format(_ST.Core.Fecha, "d")
            TFecha_1.Text = Format(_ST.Core.Fecha, "d")

            _Orden = 0
            EncabezamientosLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Export is offered only when the "not exported" option is chosen, and every change of export
    ''' option reloads the list.
    ''' </summary>
    Private Sub ComprobarExp()
        If OExp_0.Checked Then
            MeSelExportar.Enabled = True
        Else
            MeSelExportar.Enabled = False
        End If
        RellenaLV()
    End Sub
    ''' <summary>
    ''' Every literal fragment added here starts with " AND ". The library fragments are appended in
    ''' the same way, and one leading "AND " is stripped at the end. The ";" argument is passed for
    ''' the code, third-party and VAT fields.
    ''' </summary>
    Private Function DimeFiltro() As String
        Try
            Dim filtro As String = ""

            filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_LIQ", TId.Text, False, False, ";")
            filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_TERCERO", TTercero.Text, False, False, ";")
            filtro = filtro & _Sesion.Db.SQL.CondicionFechas("C.FECHA_COMPRA", TFecha_0.Text, TFecha_1.Text, True, False)
            filtro = filtro & _Sesion.Db.SQL.CondicionFechas("C.FECHA_MATANZA", TFecha_2.Text, TFecha_3.Text, True, False)
            If OExp_0.Checked Then
                ' NULL is counted as not exported here on purpose, because a plain "=0" test would
                ' skip rows whose flag was never set.
                filtro = filtro & " AND (C.CH_EXPORTADO=0 OR C.CH_EXPORTADO IS NULL) "
            ElseIf OExp_1.Checked Then
                filtro = filtro & " AND C.CH_EXPORTADO=1 "
            ElseIf OExp_2.Checked Then
            End If

            filtro = filtro & _Sesion.Db.SQL.DimeFiltroSucesivo("C", "PORC_IVA", TTipoIva.Text, False, True, ";")

            If OVivo_0.Checked Then
                filtro = filtro & " AND C.COMPRA_VIVO='S' "
            ElseIf OVivo_1.Checked Then
                ' In SQL, <>'S' is not true for NULL, so rows with no COMPRA_VIVO value fall out
                ' of this option. With neither live option checked, no condition is added.
                filtro = filtro & " AND C.COMPRA_VIVO<>'S' "
            End If

            filtro = filtro.Trim
            If Not filtro = "" Then
                ' After Trim the text starts with "AND ", so Substring(4) leaves a bare condition.
                ' For example, " AND C.CH_EXPORTADO=1 " becomes "C.CH_EXPORTADO=1", which callers
                ' prefix with their own " AND " or pass on as is.
                If filtro.Length > 4 Then filtro = filtro.Substring(4)
            End If

            Return filtro
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            ' On error the filter is empty, so RellenaLV then lists every settlement with no
            ' condition.
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns True when the form is not yet activated or the list was filled. After an exception
    ''' it shows the error and returns the Function's default, False.
    ''' </summary>
    Public Function RellenaLV() As Boolean
        Try
            Dim filtro As String
            Dim sufijoDivisa As String
            Dim formatoDivisa As String

            If Not _FormActivado Then Return True

            ' The currency option picks which stored column set is read (_PTS or _EUR) and the
            ' number format used for money columns.
            If ODivisa_0.Checked Then
                sufijoDivisa = "_PTS"
                formatoDivisa = Gl_FormatoPts
            Else
                sufijoDivisa = "_EUR"
                formatoDivisa = Gl_FormatoEur
            End If

            Vaciar()

            Dim sql As String

            sql = "SELECT C.COD_LIQ,C.COD_TERCERO,T.NOMBRE,C.PARTIDA,C.FECHA_COMPRA,C.FECHA_MATANZA"
            sql = sql & ",C.IMPORTE_BRUTO,C.P_DTO"
            ' The last column is computed as IVA + BASE - RET. For example, base 1000, VAT 210 and
            ' retention 150 give a total of 1060.
            sql = sql & ",C.BASE" & sufijoDivisa & ",C.PORC_RETENCION,C.RET" & sufijoDivisa & ",C.PORC_IVA,C.IVA" & sufijoDivisa & ",C.IVA" & sufijoDivisa & "+C.BASE" & sufijoDivisa & "-C.RET" & sufijoDivisa
            sql = sql & ",C.KG_VIVO,C.KG_CANAL"
            sql = sql & ",C.COMPRA_VIVO"
            ' The join is written in the WHERE clause, so the filter must be appended with " AND
            ' ".
            sql = sql & " FROM TB_CABLIQ C," & _ST.Core.Empresa.TablaTerceros & " T"
            sql = sql & " WHERE C.COD_TERCERO=T.COD_TERCERO"

            filtro = DimeFiltro()
            If Not filtro = "" Then sql = sql & " AND " & filtro

            sql = sql & " ORDER BY C.COD_LIQ"

            Dim li As Long

            ' Column indices are zero-based positions in the SELECT: 4 and 5 are the dates, 6 is
            ' gross, 8 base, 10 retention, 12 VAT, 13 total, 14 and 15 kilos. The percentages at
            ' 7, 9 and 11 are formatted but not summed.
            Dim prop(8) As SW.Form.Control.LV.PropiedadesColumnas
            prop(0).Columna = 4 : prop(0).Formato = "d"
            prop(1).Columna = 5 : prop(1).Formato = "d"
            prop(2).Columna = 6 : prop(2).Sumar = True : prop(2).Formato = formatoDivisa
            prop(3).Columna = 8 : prop(3).Sumar = True : prop(3).Formato = formatoDivisa
            prop(4).Columna = 10 : prop(4).Sumar = True : prop(4).Formato = formatoDivisa
            prop(5).Columna = 12 : prop(5).Sumar = True : prop(5).Formato = formatoDivisa
            prop(6).Columna = 13 : prop(6).Sumar = True : prop(6).Formato = formatoDivisa
            prop(7).Columna = 14 : prop(7).Sumar = True : prop(7).Formato = _ST.Core.FormatoPeso
            prop(8).Columna = 15 : prop(8).Sumar = True : prop(8).Formato = _ST.Core.FormatoPeso
            li = _Sesion.Db.LV_Rellenar(LV, sql, Nothing, prop, True, 0, True, False)

            LInfo.Text = li.ToString & " registros"

            ' The last row is read as the totals line, using the same indices as prop. Reordering
            ' the SELECT or prop means changing these SubItems numbers too.
            If li > 0 Then
                Dim l As Integer = LV.Items.Count - 1
                LBase.Text = LV.Items.Item(l).SubItems(8).Text
                LIrpf.Text = LV.Items.Item(l).SubItems(10).Text
                LIva.Text = LV.Items.Item(l).SubItems(12).Text
                LImporte.Text = LV.Items.Item(l).SubItems(13).Text
                LKgVivo.Text = LV.Items.Item(l).SubItems(14).Text
                LKgCanal.Text = LV.Items.Item(l).SubItems(15).Text
            Else
                LBase.Text = ""
                LIrpf.Text = ""
                LIva.Text = ""
                LImporte.Text = ""
                LKgVivo.Text = ""
                LKgCanal.Text = ""
            End If

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Function
    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click, CopiarListaToolStripMenuItem.Click
        SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub
    ''' <summary>
    ''' Empties the list and the summary labels before a reload. RellenaLV then writes all six
    ''' labels itself.
    ''' </summary>
    Private Sub Vaciar()
        Try
            LV.Items.Clear()
            LBase.Text = ""
            LIva.Text = ""
            LIrpf.Text = ""
            LKgVivo.Text = ""
            LImporte.Text = ""
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Adds 17 headers in the exact order of RellenaLV's SELECT, so header and data stay aligned.
    ''' Clearing first lets it be called again without duplicating columns.
    ''' </summary>
    Private Function EncabezamientosLV() As Boolean
        Try
            If LV.Columns.Count > 0 Then LV.Columns.Clear()

            LV.Columns.Add("Cod Liquidación", 130, HorizontalAlignment.Left)
            LV.Columns.Add("Cod Tercero", 100, HorizontalAlignment.Left)
            LV.Columns.Add("Tercero", 140, HorizontalAlignment.Left)
            LV.Columns.Add("Partida", 100, HorizontalAlignment.Left)
            LV.Columns.Add("Fecha compra", 130, HorizontalAlignment.Left)
            LV.Columns.Add("Fecha matanza", 130, HorizontalAlignment.Left)
            LV.Columns.Add("Importe bruto", 120, HorizontalAlignment.Right)
            LV.Columns.Add("%dto", 60, HorizontalAlignment.Right)
            LV.Columns.Add("Importe base", 120, HorizontalAlignment.Right)
            LV.Columns.Add("% Retención", 90, HorizontalAlignment.Right)
            LV.Columns.Add("Retención", 90, HorizontalAlignment.Right)
            LV.Columns.Add("% IVA", 90, HorizontalAlignment.Right)
            LV.Columns.Add("Cuota IVA", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Importe total", 120, HorizontalAlignment.Right)
            LV.Columns.Add("Kg vivo", 100, HorizontalAlignment.Right)
            LV.Columns.Add("KG canal", 100, HorizontalAlignment.Right)
            LV.Columns.Add("Vivo", 60, HorizontalAlignment.Left)

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Function

    ''' <summary>
    ''' Fills TTercero from the selection screen, which shows the listed third-party columns.
    ''' </summary>
    Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(
            TTercero, True, True,
            "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION",
            "", "A", Nothing)
    End Sub
    Private Sub BFecha_0_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click
        SW.Util.MostrarCalendario(TFecha_0, "")
    End Sub
    Private Sub BFecha_1_Click(sender As Object, e As EventArgs) Handles BFecha_1.Click
        SW.Util.MostrarCalendario(TFecha_1, "")
    End Sub
    Private Sub BFecha_2_Click(sender As Object, e As EventArgs) Handles BFecha_2.Click
        SW.Util.MostrarCalendario(TFecha_2, "")
    End Sub
    Private Sub BFecha_3_Click(sender As Object, e As EventArgs) Handles BFecha_3.Click
        SW.Util.MostrarCalendario(TFecha_3, "")
    End Sub
    ''' <summary>
    ''' One handler serves all four date boxes. The sender is cast to TextBox, so it must only be
    ''' attached to text boxes.
    ''' </summary>
    Private Sub TFecha_KeyDown(sender As Object, e As KeyEventArgs) Handles TFecha_0.KeyDown, TFecha_1.KeyDown, TFecha_2.KeyDown, TFecha_3.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
    End Sub
    ''' <summary>
    ''' Both currency options reload the list so the columns and totals switch currency.
    ''' </summary>
    Private Sub ODivisa_0_CheckedChanged(sender As Object, e As EventArgs) Handles ODivisa_0.CheckedChanged, ODivisa_1.CheckedChanged
        RellenaLV()
    End Sub
    Private Sub OExp_0_CheckedChanged(sender As Object, e As EventArgs) Handles OExp_0.CheckedChanged, OExp_1.CheckedChanged, OExp_2.CheckedChanged
        ComprobarExp()
    End Sub
    ''' <summary>
    ''' Builds a per-supplier retentions report in the chosen currency. It asks for the purchase
    ''' date range, offering the current filter dates as defaults. Only settlements whose retention
    ''' is not NULL and not zero are grouped and counted.
    ''' </summary>
    Private Sub MeListaRetenciones_Click(sender As Object, e As EventArgs) Handles MeListaRetenciones.Click
        Try
            Dim sql As String
            Dim f0 As String
            Dim f1 As String
            Dim cabe As String

            Dim sufijoDivisa As String
            Dim formatoDivisa As String
            If ODivisa_0.Checked Then
                ' No leading underscore here, because this query writes "_" before the suffix
                ' itself.
                sufijoDivisa = "PTS"
                formatoDivisa = Gl_FormatoPts
            Else
                sufijoDivisa = "EUR"
                formatoDivisa = Gl_FormatoEur
            End If

            f0 = InputBox("Fecha inicial de compras:", "", TFecha_0.Text)
            f1 = InputBox("Fecha final de compras:", "", TFecha_1.Text)

            Cursor.Current = Cursors.WaitCursor

            sql = "SELECT C.COD_TERCERO AS Codigo,T.NOMBRE AS Proveedor "
            sql = sql & ",COUNT(C.COD_LIQ) AS Número "
            sql = sql & ",SUM(C.BASE_" & sufijoDivisa & ") AS Base_imponible "
            sql = sql & ",SUM(C.RET_" & sufijoDivisa & ") AS Retención_" & sufijoDivisa
            sql = sql & " FROM " & _ST.Core.Empresa.TablaTerceros & " T,TB_CABLIQ C"
            sql = sql & " WHERE C.COD_TERCERO=T.COD_TERCERO "
            sql = sql & " AND C.RET_" & sufijoDivisa & " IS NOT NULL AND C.RET_" & sufijoDivisa & "<>0 "
            sql = sql & _Sesion.Db.SQL.CondicionFechas("C.FECHA_COMPRA", f0, f1, True, False)
            sql = sql & " GROUP BY C.COD_TERCERO,T.NOMBRE "
            sql = sql & " ORDER BY C.COD_TERCERO"

            cabe = "     RETENCIONES A PROVEEDORES"
            ' Heading lines are added only for values IsDate accepts, so a blank or invalid answer
            ' leaves that line out.
            If IsDate(f0) Then cabe = cabe & ChrW(13) & ChrW(10) & "     Fecha pago inicial: " & f0
            If IsDate(f1) Then cabe = cabe & ChrW(13) & ChrW(10) & "     Fecha pago final:   " & f1

            Dim mostrarH As New SW.FGrDatos
            Dim prop(2) As SW.Form.Control.LV.PropiedadesColumnas
            ' Base and retention (columns 3 and 4) get the money format. The settlement count in
            ' column 2 is summed with no format.
            prop(0).Columna = 3 : prop(0).Sumar = True : prop(0).Formato = formatoDivisa
            prop(1).Columna = 4 : prop(1).Sumar = True : prop(1).Formato = formatoDivisa
            prop(2).Columna = 2 : prop(2).Sumar = True
            mostrarH.PropColumnas = prop
            mostrarH.MostrarLista(_Sesion.Db, sql, "Listado de retenciones", True, False, True, False, True, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the first-price value that ClMatanzaPorcino computes for the selected settlement.
    ''' Nothing happens if no code comes back.
    ''' </summary>
    Private Sub MeActualPrecioPrimera_Click(sender As System.Object, e As System.EventArgs) Handles MeActualPrecioPrimera.Click
        Try
            Dim cod As String
            cod = SW.Form.Control.LV.SeleccionId(LV, False)

            If Not cod = "" Then MsgBox("PRECIO DE LA PRIMERA: " & ClMatanzaPorcino.CalcularPrecioPrimera(cod))
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub MeActualImprimir_Click(sender As Object, e As EventArgs) Handles MeActualImprimir.Click, TSB_ImprimirLiq.Click
        Try
            Dim cod As String
            cod = SW.Form.Control.LV.SeleccionId(LV, True)
            If Not cod = "" Then
                ClMatanzaPorcino.Liquidaciones.Imprimir(cod)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click, RehacerListaToolStripMenuItem.Click
        RellenaLV()
    End Sub
    ''' <summary>
    ''' Prints each selected row in turn, using its first-column text as the code and skipping empty
    ''' codes.
    ''' </summary>
    Private Sub MeSelImprimir_Click(sender As Object, e As EventArgs) Handles MeSelImprimir.Click
        Try
            'Entra en un bucle por todos los elementos seleccionados.
            For Each i As ListViewItem In LV.SelectedItems
                Dim cod As String = i.Text
                If Not cod = "" Then ClMatanzaPorcino.Liquidaciones.Imprimir(cod)
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' A nonzero SoloVisualiza parameter converts to True and blocks deletion. A settlement with
    ''' payments also needs the administrator key before Borrar is called.
    ''' </summary>
    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) _
        Handles MeActualBorrar.Click, TSB_Borrar.Click
        Try
            If _ST.Core.ParametroConfiguracion("SoloVisualiza").A_Integer() Then
                SW.Util.DarMensaje("No tiene permisos")
                Exit Sub
            End If

            Dim cod As String

            cod = SW.Form.Control.LV.SeleccionId(LV, True)
            If Not cod = "" Then

                If ClMatanzaPorcino.Liquidaciones.HayPagos(cod) Then
                    If Not _ST.Core.ClaveAdministradorOK("Existen pagos realizados de la liquidación. " &
                            "Para borrar introduzca el código de administrador del sistema:", "") Then
                        Exit Sub
                    End If
                End If

                If ClMatanzaPorcino.Liquidaciones.Borrar(cod) Then
                    ' On success only the focused row is removed, so the list and its totals row
                    ' are not reloaded.
                    LV.Items.RemoveAt(LV.FocusedItem.Index)
                End If
            Else
                ' An empty code from SeleccionId is reported as a cancel.
                SW.Util.DarMensaje("Cancelado")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) _
        Handles MeActualEditar.Click, TSB_Editar.Click
        Try
            Dim cod As String
            cod = SW.Form.Control.LV.SeleccionId(LV, True)
            If Not cod = "" Then ClMatanzaPorcino.Liquidaciones.PantallaEditar(cod)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Exports each selected settlement, counting successes in c and failures in f. Rows with an
    ''' empty code are skipped and counted in neither, and a summary ends the message list.
    ''' </summary>
    Private Sub MeSelExportar_Click(sender As Object, e As EventArgs) Handles MeSelExportar.Click
        Try
            Dim mensaje As New SW.FListaMensajes
            Dim c As Integer = 0
            Dim f As Integer = 0

            'Entra en un bucle por todos los elementos seleccionados.
            For Each i As ListViewItem In LV.SelectedItems
                Dim cod As String = i.Text
                If Not cod = "" Then
                    If ClMatanzaPorcino.Liquidaciones.Exportar(cod, mensaje) Then
                        c = c + 1
                    Else
                        mensaje.NuevaLinea("Error exportando " & cod)
                        f = f + 1
                    End If
                End If
            Next

            mensaje.NuevaLinea("")
            mensaje.NuevaLinea(c.ToString & " liquidaciones exportadas")
            If f > 0 Then
                mensaje.NuevaLinea(f.ToString & " fallos <------ !!!!!!!")
            End If

            mensaje.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub MeImprimirLista_Click(sender As Object, e As EventArgs) Handles MeImprimirLista.Click, TSB_ImprimirLista.Click
        ' Prints the list as currently shown, including whatever rows and totals it holds.
        SW.Form.Control.LV.Imprimir(LV, "LIQUIDACIONES", "", "", Nothing)
    End Sub
    ''' <summary>
    ''' Passes the same bare WHERE fragment, without a leading "AND", to the report chooser for the
    ''' "LLQ" reports.
    ''' </summary>
    Private Sub StrInformesMenuItem_Click(sender As Object, e As EventArgs) Handles StrInformesMenuItem.Click
        Try
            Dim filtro As String = DimeFiltro()
            _ST.Core.Herramientas.StrInformes.SeleccionarImprimirInforme("LLQ", filtro, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub
End Class
End Namespace
