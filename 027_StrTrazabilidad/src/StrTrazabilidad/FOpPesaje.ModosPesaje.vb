' Weighing-screen handlers for the form's alternative ways of capturing a weighing, and for its
' related controls. The main path reads a GS1 code and derives the article, lot, work order and
' unit count from it. These values are pushed into the form through CambiarParte,
' CambiarCodArticulo and CambiarLoteECM, and a fresh reading from Visor1 follows. ComprobarDatos
' then validates the state, and PulsarGrabar records it. Other handlers open specialised weighing
' dialogs that receive the form itself, refresh tabs and summaries on demand, export the current
' work order to a file, and delete a recorded weighing before recalculating totals.
Imports System.Object
Imports DevExpress
Imports DevExpress.XtraEditors
Imports SW
Imports SL
Imports NorsaNia

Imports CalriRia
Imports System.Data
Imports DevExpress.XtraBars
Imports libNodave_WinAC
Imports DevExpress.XtraSplashScreen
Imports DevExpress.Utils
Imports DevExpress.XtraTab
Imports StrExtensiones

Namespace StrTrazabilidad

Partial Friend Class FOpPesaje
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any change of the article name clears the expiry date held in the origin-data form, so a
    ''' date from the previous article is not carried over. Exceptions are deliberately swallowed.
    ''' </summary>
    Private Sub LNombreArticulo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LNombreArticulo.TextChanged
        Try
            frmDatosOrigen.FechaCaducidad = "" 'rescatada 13/03/22
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loops over scanned codes until the input box is cancelled or left empty, and then returns
    ''' True. It returns False only if the work-order prompt is cancelled or an exception occurs.
    ''' Each code that fails to parse, or yields no valid unit count, shows an error and the loop
    ''' asks for the next code.
    ''' </summary>
    Private Function PesajePorEan128() As Boolean
        Try

            Do

                Dim Cod As String = ""
                If Not SW.Util.StrInputBox("Código EAN128 (01)...(10)...", Cod, False, False, "", False, False, False, False) Then Exit Do

                Dim Ean128 As String = Cod
                If Cod = "" Then Exit Do

                Dim Leido As Boolean = False
                Dim CodArt As String = ""
                ' Codes shorter than 22 characters are not parsed at all. They fall through with
                ' Leido still False and are reported as an interpretation error.
                If Cod.Length >= 22 Then 'para empresas que utilizan Gs1 Revisado
                    Dim Lote As String = ""
                    Dim Sscc As String = ""
                    Dim PesoNeto As Decimal = 0
                    Dim Parte As String = ""
                    Dim Ud As String = ""

                    ' DimeDatos fills CodArt, Parte, Lote, Sscc, PesoNeto and Ud through its ByRef
                    ' arguments. An empty CodArt afterwards means the article could not be
                    ' resolved.
                    _ST.Core.Empresa.Produccion.Ean128.DimeDatos(Cod, "", "", CodArt, Parte, Lote, Sscc, "", PesoNeto, 0, "", Ud, _usuarioRev, _puestoRev, "", "", "", "", "", "", "", "")

                    If CodArt <> "" Then
                        ' For this one company code, the box type is reset. A non-numeric work
                        ' order is replaced by Ud when Ud is present (normalised through VCad),
                        ' otherwise by the form's current Parte. The user must then confirm or
                        ' edit it, and cancelling aborts the whole capture loop with False.
                        If _ST.Core.Sistema.Empresa.Codigo = "SUME" Then
                            Visor1.Logistica.TipoCaja = ""
                            If Not IsNumeric(Parte) Then
                                If Ud <> "" Then
                                    Parte = Ud
                                    SL.Datos.VCad(Parte, "")
                                Else
                                    Parte = Me.Parte
                                End If
                                If Not SW.Util.StrInputBox("Parte:", Parte, True, False, "", False, False, True, False) Then
                                    SW.Util.DarMensaje("Cancelado")
                                    Return False
                                End If
                            End If
                        End If

                        Dim NumBultos As String
                        ' Only numeric work orders of up to 6 characters are converted into a
                        ' document id. For example, Parte "42" with no Ud becomes "PP-00042",
                        ' while a non-empty Ud is used as the id unchanged.
                        If IsNumeric(Parte) AndAlso Parte.Length < 7 Then
                            If _ST.Core.Sistema.Empresa.Codigo = "SUME" Then
                                Dim IdDocTrab As String = If(Ud = "", "PP-" & Format(CInt(Parte), "00000"), Ud)
                                CambiarParte(IdDocTrab, False)
                            End If
                        Else

                        End If


                        ' The article is set after the work order, so the order's context is
                        ' already in place when the article changes.
                        CambiarCodArticulo(CodArt)

                        If _ST.Core.Sistema.Empresa.EsECM Then
                            If _ST.Core.ParametroConfiguracion("PT_ComprobarLoteSGI").A_Boolean Then
                                CambiarLoteECM(Parte, Lote)
                            End If
                        End If

                        ' The visor's gross weight is zeroed before LeerPeso is called, so the new
                        ' reading is not combined with the previous item's value.
                        Visor1.PesoBrutoVisor = 0
                        Visor1.LeerPeso(False)

                        NumBultos = _ST.Core.Empresa.Articulos.ValorCampo_s(CodArt, "UDS_CAJA", False)
                        ' When units are not asked for, whether by parameter or for piece-type
                        ' operations, the article's UDS_CAJA field is used, and it falls back to
                        ' "1" if empty. Otherwise the count comes from the visor's prompt.
                        If _ST.Core.ParametroConfiguracion("ParteLectorOmitirUds").A_Boolean OrElse Me._Operacion = TiposOperacion.Piezas Then
                            If NumBultos = "" Then NumBultos = "1"

                        Else
                            Visor1.Logistica.WinPantallaPreguntarNumBultos()

                            NumBultos = Visor1.Logistica.NumBultos.ToString
                        End If
                        ' A non-numeric count leaves Leido False, so the code is reported as an
                        ' error even though the article was found.
                        If IsNumeric(NumBultos) Then

                            ' Saving happens only if ComprobarDatos passes. Leido is set
                            ' regardless, so a failed validation does not also trigger the
                            ' interpretation error.
                            If ComprobarDatos() Then
                                ' A non-zero net weight in the code marks the piece label as
                                ' carrying its own weight.
                                If PesoNeto <> 0 Then
                                    _LaEtiquetaDePiezaLlevaPeso = True
                                End If
                                ' The count goes to NumeroCajas for box (CJ) records and to
                                ' NumeroUnidadesDato for every other record type.
                                If Visor1.Logistica.TipoRegistro = TiposRegistros.tiposRegistro.CJ Then
                                    Visor1.Logistica.NumeroCajas = CInt(NumBultos)
                                Else
                                    Visor1.Logistica.NumeroUnidadesDato = CInt(NumBultos)
                                End If

                                PulsarGrabar(False)
                            End If

                            Leido = True
                        End If

                    End If

                End If

                ' The message always includes the raw scanned code. "Artículo no encontrado" is
                ' added when parsing produced no article.
                If Not Leido Then
                    Dim MError As String = "Error interpretando la lectura"
                    If CodArt = "" Then
                        MError &= vbCrLf & "Artículo no encontrado"
                    End If


                    _ST.Core.Utilidades.W_Ko(MError & vbCrLf & Ean128, 0, False)
                End If
            Loop
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Menu entry for the scanned-code weighing loop. Its True/False result is ignored here.
    ''' </summary>
    Private Sub CapturarArticuloParteLectorMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CapturarArticuloParteLectorMenuItem.Click
        PesajePorEan128()
    End Sub

    Private Sub TUd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If Visor1.Logistica.EsPesoFijo Then
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub MostrarEntradaTransfMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MostrarEntradaTransfMenuItem.Click
        Try

            ' Both the date and the lot are taken from the form's current fields. LFecha must hold
            ' text convertible to a Date, or the handler shows the conversion error.
            Dim Fecha As Date = LFecha.Text
            Dim Lote As Integer = TLote.Text.A_Integer

            Dim Qy As String = "SELECT E.ID,E.COD_ARTICULO Código,A.Nombre,E.Despiece"
            Qy &= ",E.PESO_BRUTO-E.TARA PesoNeto,E.Tara,E.Num_Bultos,A.Familia"
            Qy &= ",E.Fecha_Entrada,E.LoteDestino"
            Qy &= ",E.FECHA_MATANZA FechaMatanza,E.Orden OrdenMatanza"
            Qy &= ",E.Pais_Origen,E.Pais_Crianza"
            Qy &= ",E.Fecha_Escaner,E.Crotal,E.Crotal_Propio"
            Qy &= ",Contador,Cont_ET"
            Qy &= " FROM ELEM_RECEPCION E"
            Qy &= " JOIN ARTICULOS A ON A.COD_ARTICULO=E.COD_ARTICULO"
            ' The lot is compared as text against LOTEDESTINO.
            Qy &= " WHERE E.LOTEDESTINO='" & Format(Lote, "") & "'"
            ' The date window spans the selected day only. It includes the day's yyyyMMdd value
            ' and excludes the next day's, so entries from later days are not listed.
            Qy &= " AND (E.FECHA_ENTRADA>='" & Format(Fecha, "yyyyMMdd") & "' AND E.FECHA_ENTRADA<'" & Format(DateAdd(DateInterval.Day, 1, Fecha), "yyyyMMdd") & "')"
            ' Rows are ordered by scan time. The grid is shown under the layout key
            ' "PesajePT_ListaMP".
            Qy &= " ORDER BY E.FECHA_ESCANER"

            DorraLor.XtraGridManager.MostrarGrid_Listado("Lista de materia prima", Qy, "", _Sesion.Db, "", "PesajePT_ListaMP", "Defecto", False, Nothing)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Opens the code-reading dialog and, on OK, copies into the form only the fields the dialog
    ''' returned as non-empty or non-zero, so fields missing from the label keep their current
    ''' values.
    ''' </summary>
    Private Sub BEan128_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BEan128.Click, EscanearEtiquetasProveedorMenuItem.Click
        Try

            Dim Fe As New FrmLeerEan128(_ST.Core)
            If Fe.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Fe.z_Ean128Fecha <> "" Then
                    LFecha.Text = Fe.z_Ean128Fecha
                End If
                If Fe.z_Ean128CodArticulo <> "" Then
                    CambiarCodArticulo(Fe.z_Ean128CodArticulo) 'revisado 13/06/20
                End If
                If Fe.z_Ean128FechaCad <> "" Then
                    FechaCaducidad = Fe.z_Ean128FechaCad
                End If
                If Fe.z_Ean128Lote <> "" Then
                    CambiarLoteECM(Fe.z_Ean128Lote, "") 'revisado 13/06/20
                End If
                If Fe.z_Ean128Uds <> 0 Then
                    Select Case Visor1.Logistica.TipoRegistro
                        Case TiposRegistros.tiposRegistro.CJ
                            Visor.Logistica.NumeroCajas = Fe.z_Ean128Uds 'revisado 13/06/20
                        Case Else
                            Visor.Logistica.NumeroUnidadesDato = Fe.z_Ean128Uds 'revisado 13/06/20
                    End Select
                End If

                ' The dialog's weight is treated as net, and the visor's gross weight is built by
                ' adding the current tare. For example, net 10.5 with tare 0.3 gives 10.8.
                If Fe.z_Ean128Peso <> 0 Then
                    Visor1.Logistica.PesoBrutoVisor = Fe.z_Ean128Peso + Visor1.Tara 'revisado 13/06/20
                End If

                If Fe.z_PaisOri <> "" Then
                    PaisOri = Fe.z_PaisOri
                End If
                If Fe.z_PaisCri <> "" Then
                    PaisCri = Fe.z_PaisCri
                End If

                ' Only a 6-character value is passed to TraduceFecha to obtain the slaughter date.
                ' Other lengths are ignored.
                If Fe.z_92 <> "" AndAlso Fe.z_92.Length = 6 Then
                    FechaSacrificio = _ST.Core.Empresa.Produccion.Ean128.TraduceFecha(Fe.z_92) '14/11/2013
                End If

            End If
            ' Focus returns to the gross-weight box even if the dialog was cancelled.
            Visor1.Focus_txtPesoBrutoVisor()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LClasificador_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LClasificador.Click
        Try
            ' The warning is informational only; the classifier details are shown afterwards
            ' anyway.
            If Not ChAgruparPorDespiece.Checked Then
                MsgBox("Clasificador desactivado. Debe agrupar por despiece")
            End If
            Dim Str As String = "Clasificador: " & _ClasificadorCodigo & _Sesion.Produccion.Clasificadores.DimeNombre(_ClasificadorCodigo)
            Str &= vbCrLf & "AGRUPACIONES:"
            MsgBox(Str)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Re-applies the current work order so that the change to the "complete" option takes effect.
    ''' </summary>
    Private Sub ChParteCompleto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChParteCompleto.CheckedChanged
        CambiarParte(Parte, False)
    End Sub



    Private Sub PesajePorNLineaParteMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesajePorNLíneaParteMenuItem.Click
        Try
            ' The per-line weighing dialog needs a selected work order and receives the form, so
            ' it can act on it.
            If Parte = "" Then
                MsgBox("Seleccione antes el parte")
            Else
                Dim F As New XF_PesajeClasificadorPiezas(Parte, Me)
                F.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub



    Private Function WPantalla_PesajePorTipos() As Boolean
        Try

            ' The type-based weighing dialog receives the form together with the current work
            ' order, article codes and production order.
            Dim F As New XF_PesajePorTipos(Me, Parte, _CodArticulos, _OrdenProd)
            F.ShowDialog()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub PesajePorTipoMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesajePorTipoMenuItem.Click

        WPantalla_PesajePorTipos()

    End Sub

    ''' <summary>
    ''' Disables itself before acting, so each enabling of the timer triggers at most one manual
    ''' article change. The manual-change flag is raised first, so CambiarArticuloManual runs with
    ''' it set.
    ''' </summary>
    Private Sub TimerArticulo_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerArticulo.Tick
        Try
            _CambiandoArticuloManualmente = True
            TimerArticulo.Enabled = False
            CambiarArticuloManual()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CoEstado_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoEstado.VisibleChanged
        Try
            ' LEstadoArticulo and CoEstado are kept mutually exclusive: the label shows only while
            ' the combo is hidden.
            LEstadoArticulo.Visible = Not CoEstado.Visible
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ChFiltrarArticulosPorSerie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChFiltrarArticulosPorSerie.CheckedChanged
        RellenaArticulos()
    End Sub


    ''' <summary>
    ''' Re-filters the article list as the series text changes, but only when filtering by series is
    ''' on. The filter checkbox is hidden while the series is empty.
    ''' </summary>
    Private Sub TSeriePr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSeriePr.TextChanged
        Try
            If ChFiltrarArticulosPorSerie.Checked Then
                RellenaArticulos()
            End If
            If TSeriePr.Text = "" Then
                ChFiltrarArticulosPorSerie.Visible = False
            Else
                ChFiltrarArticulosPorSerie.Visible = True
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BBorrarSsccCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrarSsccCaja.Click
        LCodCaja.Text = ""
    End Sub

    Private Sub BBorrarSsccPalet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrarSsccPalet.Click
        LCodPalet.Text = ""
    End Sub

    Private Sub CoDetalleOrigen_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoDetalleOrigen.Leave
        Try
            If CoDetalleOrigen.Text <> "" Then
                ' Origin data is looked up only for values of length 4 or 13. Other non-empty
                ' lengths leave the info label unchanged, and an empty value clears it.
                Select Case CoDetalleOrigen.Text.Length
                    Case 4, 13
                        ColocaDatosIdOrigen()
                End Select
            Else
                LInfoOrigen.Text = ""
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub PesajePorVozMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesajePorVozMenuItem.Click
        Try
            Dim F As New XF_PesajePorVoz(Me, Parte)
            F.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BIncidencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIncidencia.Click
        RegistrarInicToolStripMenuItem_Click(Nothing, Nothing)
    End Sub


    Private Sub PesajePorClasificadorMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PesajePorClasificadorMenuItem.Click
        Try
            ' Checks location, article, lot and label in that order and reports only the first one
            ' missing. The classifier dialog opens only when all four are filled.
            If CoDetalleDestino.Text = "" Then
                MsgBox("Indique ubicacion")
            ElseIf TCodArticulo.Text = "" Then
                MsgBox("Indique artículo")
            ElseIf TLote.Text = "" Then
                MsgBox("Indique lote")
            ElseIf StrEtiquetado1.CodigoEtiqueta = "" Then
                MsgBox("Indique etiqueta")
            Else
                Dim F As New XF_ClasificadorArchivos(Me)
                F.ShowDialog()
            End If
        Catch ex As System.Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub FlejadoModBusMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlejadoModBusMenuItem.Click
        Try
            ' The belt dialog needs the existing Modbus TCP connection object. Without it, only
            ' "No conectado" is shown.
            If _FlejadoModBusTCP IsNot Nothing Then
                Dim Fr As New StrModbusTcp.FCinta(_FlejadoModBusTCP.ModBusTCP) 'revision 18/02/22-e07
                Fr.ShowDialog()

            Else
                MsgBox("No conectado")
            End If

        Catch ex As System.Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LectorDeCajasYDeEtiPiezaMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LectorDeCajasYDeEtiPiezaMenuItem.Click
        Try

            ' The exception is raised on purpose, so the menu entry just shows the "No
            ' implementado" error message.
            Throw New Exception("No implementado")
        Catch ex As System.Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


#Region "Lote y transmisión de parte"
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Applies the lot from TLote2 together with the date text from LFecha.
            CambiarLoteECM(TLote2.Text, LFecha.Text)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LParte_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LParte.TextChanged
        Try
            ' Nothing runs until the visor's logistics object exists.
            If Visor1.Logistica Is Nothing Then Return 'revisado 04/03/19

            ' Mirrors the work-order label into LParte2, and enables transmission only while a
            ' work order is selected.
            LParte2.Text = LParte.Text
            If Parte <> "" Then
                BTransmitirParte.Enabled = True
            Else
                BTransmitirParte.Enabled = False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BTransmitirParte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTransmitirParte.Click
        Try
            If Parte = "" Then
                MsgBox("No hay parte")
            Else
                ' ExportarAArchivo's Boolean result decides between the OK notice and the error
                ' box. Any exception goes to the error display.
                If StrT.Doc.Partes.ExportarAArchivo(Parte, "") Then
                    SW.Util.DarMensaje("OK  " & Parte)
                Else
                    MsgBox("Error enviando parte " & Parte)
                End If

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

    Private Sub Visor_TipoRegistro_Changed()

        Try
            SW.Util.DarMensaje("Cambio tipo reg.:" & Visor1.Logistica.TipoRegistro.ToString)
            Dim Activo As Boolean = False
            ' Box-type controls are shown for pallet (PL) records only. No other record type hides
            ' them here.
            If Visor1.Logistica.TipoRegistro = TiposRegistros.tiposRegistro.PL Then
                ChMantenerTipoCaja.Visible = True
                LLTiposPosiblesCaja.Visible = True
                LTiposPosiblesCaja.Visible = True
            End If
            ' The option to move the pallet counter is visible only for PL, CR and CT records.
            Select Case Visor1.Logistica.TipoRegistro.ToString
                Case "PL", "CR", "CT"
                    ChMoverContadorPalet.Visible = True
                Case Else
                    ChMoverContadorPalet.Visible = False
            End Select

            Select Case Visor1.Logistica.TipoRegistro.ToString
                Case "PL"
                Case "CJ"
                Case "PZ", "BQ", "CR", "CT"

            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub

    Private Sub BGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BGrabar.Click
        PulsarGrabar(True)
    End Sub

    Private Sub Visor1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Visor1.Load

    End Sub

    Private Sub BFinRecepcion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFinRecepcion.Click, FinalizarRecepcionMenuItem.Click
        Try
            Me.FinalizarRecepcion()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub IniciarPuntoIdEcmMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IniciarPuntoIdEcmMenuItem.Click
        IniciarPuntoIdEcm()
    End Sub

    Private Sub Visor1_CodArticulo_Changed()
        Try
            ' Updates TCodArticulo only when it differs from the visor's article, so setting it
            ' does not echo back endlessly. _anularTimer is raised just for the duration of the
            ' assignment, so code reacting to that text change can tell it came from the visor.
            If TCodArticulo.Text <> Visor1.Logistica.CodArticulo Then
                _anularTimer = True
                TCodArticulo.Text = Visor1.Logistica.CodArticulo
                _anularTimer = False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub StrEtiquetado1_EtiquetaCambiada()

        ColocarParametrosEtiqueta()

    End Sub

    Private Sub XtraTabC_SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        ' Each tab's contents are rebuilt only when that tab is selected. For the traceability
        ' tab, the origin-data controls are moved into its scrollable container.
        Try
            If XtraTabC.SelectedTabPage Is XtraTabPageResumen Then
                RellenaResumen()
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageDetalle Then
                RellenaDetalle()
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageTactil Then
                RellenaBotonesTactil()
            ElseIf XtraTabC.SelectedTabPage Is XtraTabPageTrazabilidad Then
                frmDatosOrigen.MoverControles(XtraScrollableControlTrazabilidad)
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LLArticulo_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LLArticulo.DoubleClick

        Try
            ' Double-clicking the label toggles the summary grid between the tile view and the
            ' table view.
            If GridResumen.FocusedView Is TileView1 Then
                GridResumen.FocusedView = GridView1
            Else
                GridResumen.FocusedView = TileView1
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub ChResumenArticulo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChResumenArticulo.CheckedChanged
        RellenaResumen()
    End Sub

    Private Sub ChResumenFiltroPuesto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChResumenFiltroPuesto.CheckedChanged
        RellenaResumen()
    End Sub

    Private Sub BBorrarPesada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBorrarPesada.Click, BorrarPesadaMenuItem.Click

        Try
            If _strGridDetalle IsNot Nothing Then
                Dim Fila As DataRow = _strGridDetalle.FilaActual
                If Fila IsNot Nothing Then
                    ' The first column of the current detail row holds the entry id. Empty ids and
                    ' the absence of a row or grid are silently ignored.
                    Dim IdEntrada As String = Fila(0).ToString
                    If IdEntrada <> "" Then
                        ' Totals are recalculated before the detail grid is refilled, and both
                        ' happen only if the deletion reports success.
                        If _ST.Core.Empresa.ProduccionElementos.BorrarElemento(IdEntrada, True, "", True, True, True, True, "") Then
                            RecalcularTotales()
                            RellenaDetalle()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


End Class

End Namespace
