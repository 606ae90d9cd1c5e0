' Runs bulk actions on documents selected in the header grid: export through a transfer template
' or a sync template, price reassignment, department change and email, plus importing tickets from
' a CSV as closed documents. Most bulk handlers first require the first tab to be active, take the
' selected codes from StrT.Datos.Grid.Seleccion(_StrGrid), skip empty codes, count successes and
' failures, and report them in an FListaMensajes dialog or a MsgBox. Ticket import follows a fixed
' order per ticket: resolve the centre, write the header, resolve the article, add lines,
' calculate, then close. Each handler catches its own errors and shows them through MostrarError.
Imports NorsaNia
Imports DorraLor
Imports DrameZa.ControlImpresion
Imports DrameZa
Imports SW
Imports SW.Util
Imports StrExtensiones
Namespace StrTrazabilidad
Partial Class FAlbCLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exports each selected header with an FTraspasos template and marks it CH_EXPORTADO=1 in
    ''' _TablaC only when that transfer reports success, then reloads the list.
    ''' </summary>
    Private Sub ExportacionTraspasoMenuItem_Click(sender As Object, e As EventArgs) Handles ExportacionTraspasoMenuItem.Click
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If
            Dim plantilla As String
            ' The AlbCCodExport setting must exist to proceed; the user may override it in the
            ' input box, and clearing the box cancels the whole export.
            plantilla = _ST.Core.ParametroConfiguracion("AlbCCodExport")
            If plantilla = "" Then
                MsgBox("Debe de definir el formato de exportación en la configuración - AlbCCodExport")
                Exit Sub
            Else
                plantilla = InputBox("Código del formato para el trasapaso de albaranes", "", plantilla)
                If plantilla = "" Then Exit Sub
            End If
            Dim CodS As String()
            CodS = StrT.Datos.Grid.Seleccion(_StrGrid)
            Dim n As Integer
            ' A Nothing selection only shows a message; the count message and RellenaLV below
            ' still run, so it reports 0 exported.
            If CodS Is Nothing Then
                MsgBox("No hay selección")
            Else
                For Each CodPedido As String In CodS
                    If CodPedido = "" Then Continue For
                    ' A new FTraspasos is created for each document, so nothing held by one
                    ' transfer object carries into the next.
                    Dim TPlantilla As New FTraspasos
                    If TPlantilla.EjecutarTraspaso(plantilla, CodPedido, "", "", "", "") Then
                        n += 1
                        ' The flag is written only after a successful transfer; a failed transfer
                        ' leaves the row's CH_EXPORTADO unchanged.
                        _Sesion.Db.EjecutarSql("UPDATE " & _TablaC & " SET CH_EXPORTADO=1 WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), False)
                    End If
                Next
            End If
            ' n counts successful transfers only, e.g. 5 selected codes with 1 failed transfer
            ' shows "4 EXPORTADOS".
            MsgBox(n & " EXPORTADOS")
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ExportarSgiMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarSgiMenuItem.Click
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If
            ' Runs two sync templates in sequence; AlbCSincroRoss runs only when the AlbCSincroSGI
            ' pass returned True, meaning it logged no failed document.
            Dim oK As Boolean = ExportarSeleccionStrSincro("AlbCSincroSGI")
            If oK Then ExportarSeleccionStrSincro("AlbCSincroRoss")
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Resolves a template per document: first the parameter name joined to the document's
    ''' DELEGACION value, then the plain parameter as fallback. For example, with "AlbCSincroFmt"
    ''' and delegation "02" it reads "AlbCSincroFmt02", and if that is empty it reads
    ''' "AlbCSincroFmt". Returns True only when no template run failed; documents skipped for having
    ''' no template are logged but not counted as failures.
    ''' </summary>
    Private Function ExportarSeleccionStrSincro(Optional ByVal parametroPlantilla As String = "AlbCSincroFmt") As Boolean
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Return False
            End If
            ' With no selected rows the function leaves without setting a result, so it returns
            ' the default False.
            If _StrGrid.GridV.SelectedRowsCount = 0 Then MsgBox("NO HAY NINGUN PEDIDO SELECCIONADO") : Exit Function
            If parametroPlantilla = "" Then Return False
            Dim LM As New FListaMensajes
            '***** Buscamos si hay plantilla por delegacion
            Dim plantillaPorDelegacion As String = _ST.Core.ParametroConfiguracion(parametroPlantilla)
            Dim nTraspasados As Integer
            Dim nFallos As Integer
            Dim CodS As String()
            CodS = StrT.Datos.Grid.Seleccion(_StrGrid)
            For Each CodPedido As String In CodS
                If CodPedido = "" Then Continue For
                Dim codDelegacion As String = StrT.Doc.AlbC.DimeValorCampo(CodPedido, "DELEGACION")
                Dim plantilla As String = _ST.Core.ParametroConfiguracion(parametroPlantilla & codDelegacion)
                ' The plain-parameter value is read once before the loop and reused as the
                ' fallback for every document.
                If plantilla = "" Then plantilla = plantillaPorDelegacion
                ' A missing template is logged and the document skipped; nFallos is not increased,
                ' so this alone does not make the function return False.
                If plantilla = "" Then
                    LM.NuevaLinea("No se ha definido la plantilla:" & parametroPlantilla & codDelegacion & " para el pedido: " & CodPedido)
                    Continue For
                End If

                Dim Exp As New StrSincro.ClSincro
                ' The filter "C.COD_PEDIDO=..." limits the template run to this one document; the
                ' same database is passed as both arguments.
                If Exp.EjecutarPlantilla(_Sesion.Db, _Sesion.Db, plantilla, "C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), "", "") Then
                    LM.NuevaLinea("OK: " & CodPedido & " - Plantilla:" & plantilla)
                    nTraspasados += 1
                Else
                    LM.NuevaLinea("*** ERROR: " & CodPedido & " - Plantilla:" & plantilla)
                    nFallos += 1
                End If

            Next
            LM.NuevaLinea(nTraspasados & " pedidos traspasados correctamente")
            If nFallos > 0 Then LM.NuevaLinea(nFallos & " ERRORES **** ")
            ' The dialog is shown before returning, so the log is visible whichever value the
            ' caller receives.
            LM.ShowDialog()
            ' If every selected code was empty, nothing runs and the function still returns True.
            Return nFallos = 0
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub ExportacionStrSincroMenuItem_Click(sender As Object, e As EventArgs) Handles ExportacionStrSincroMenuItem.Click
        ' Uses the default parameter "AlbCSincroFmt"; the returned value is not used here.
        ExportarSeleccionStrSincro()
    End Sub

    Private Sub LFecha_2_Click(sender As Object, e As EventArgs) Handles LFecha_2.Click
        ' Clicking the date label makes GrPesetas visible.
        GrPesetas.Visible = True
    End Sub

    Private Sub TSB_VistaPrevia_Click(sender As Object, e As EventArgs) Handles TSB_VistaPrevia.Click
        Try
            Dim Conf As New ConfiguracionImpresion : Conf.VistaPrevia = True
            Dim CodPedido As String = CodPedidoActual()
            ' EstaCerrado picks the report: a closed document previews as an albaran, an open one
            ' as a pedido; VistaPrevia=True sends both to preview.
            If _ST.Core.Empresa.Docs.AlbC.EstaCerrado(CodPedido, Date.MinValue, False) Then
                StrT.Doc.AlbC.ImprimeAlbaran(CodPedido, Conf, False, False, Nothing)
            Else
                StrT.Doc.AlbC.ImprimePedido(CodPedido, Conf, False, False, Nothing)
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TExpedientes_KeyDown(sender As Object, e As KeyEventArgs) Handles TExpedientes.KeyDown
        Try
            Dim CampoRet As String
            Select Case e.KeyCode
                Case Keys.F12
                    ' F12 opens the picker; when several lines come back they are joined with ";"
                    ' into the text box, e.g. two codes on separate lines become "A;B".
                    CampoRet = _Sesion.Expedientes.WinPantallaSeleccionar("{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, "")
                    If CampoRet <> "" Then
                        CampoRet = CampoRet.Replace(vbCrLf, ";")
                        TExpedientes.Text = CampoRet
                    End If
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TDepartamento_KeyDown(sender As Object, e As KeyEventArgs) Handles TDepartamento.KeyDown
        Try
            Dim CampoRet As String
            Select Case e.KeyCode
                Case Keys.F12
                    ' Same F12 pattern as TExpedientes, here choosing departments.
                    CampoRet = _ST.Core.Sistema.Departamentos.WinPantallaSeleccionar("{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, "")
                    If CampoRet <> "" Then
                        CampoRet = CampoRet.Replace(vbCrLf, ";")
                        TDepartamento.Text = CampoRet
                    End If
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Requires the header tab, a non-Nothing selection and the AlbC_Editar permission, then
    ''' applies one chosen department to every selected document.
    ''' </summary>
    Private Sub CambiarDepartamentoMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarDepartamentoMenuItem.Click
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If
            Dim CodS As String()
            CodS = StrT.Datos.Grid.Seleccion(_StrGrid)
            If CodS Is Nothing Then
                MsgBox("No hay selección")
            ElseIf _ST.Core.Permisos.TienePermisos("AlbC_Editar", True) Then
                Dim Campo As String = "Departamento"
                Dim CodValor As String
                CodValor = _ST.Core.Sistema.Departamentos.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, "")
                Dim Lm As New FListaMensajes
                ' An empty picker result cancels silently; no dialog is shown.
                If CodValor <> "" Then
                    Dim cont As Integer
                    Dim contNO As Integer
                    For Each CodPedido As String In CodS
                        ' The per-document Try lets one failing document be logged and counted in
                        ' contNO while the loop continues with the rest.
                        Try
                            If StrT.Doc.AlbC.ActualizarDepartamento(CodPedido, CodValor) Then
                                cont += 1
                            Else
                                contNO += 1
                            End If
                        Catch ex As Exception
                            Lm.NuevaLinea(ex.ToString)
                            contNO += 1
                        End Try
                    Next
                    Lm.NuevaLinea(cont & " registros actualizados")
                    If contNO > 0 Then Lm.NuevaLinea(contNO & " fallos")
                    Lm.ShowDialog()
                End If
            End If
            ' RellenaLV runs even when nothing was selected, permission was refused or the picker
            ' was cancelled.
            RellenaLV()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Tab 0 shows the header list and header reports, tab 1 the line list and line reports; any
    ''' other index leaves visibility as it was, and exceptions are swallowed.
    ''' </summary>
    Private Sub XtraTabControl1_SelectedPageChanged(sender As Object, e As EventArgs) Handles XtraTabControl1.SelectedPageChanged
        Try
            Select Case XtraTabControl1.SelectedTabPageIndex
                Case 0
                    CoLista.Visible = True
                    CoListaLin.Visible = False
                    InformesMenuItem.Visible = True
                    InformesLinMenuItem.Visible = False
                Case 1
                    CoLista.Visible = False
                    CoListaLin.Visible = True
                    InformesMenuItem.Visible = False
                    InformesLinMenuItem.Visible = True
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ReasignarTarifaMenuItem_Click(sender As Object, e As EventArgs) Handles ReasignarTarifaMenuItem.Click
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If
            Dim CodS As String()
            CodS = StrT.Datos.Grid.Seleccion(_StrGrid)
            If CodS Is Nothing Then MsgBox("No hay selección") : Exit Sub

            ' LInfo shows a progress count during the loop, so its text is saved here and restored
            ' after the dialog.
            Dim infoBk As String
            infoBk = LInfo.Text

            Dim nOK As Integer
            Dim nNo As Integer
            Dim Fallos As New FListaMensajes
            For Each CodPedido As String In CodS
                If CodPedido = "" Then Continue For
                ' Shows how many documents were processed before the current one, e.g. "3" while
                ' the fourth is being handled.
                LInfo.Text = Format(nOK + nNo)
                ' AsignarPrecios receives the same Fallos list, so its own messages appear in the
                ' dialog above the totals added after the loop.
                If StrT.Doc.AlbC.AsignarPrecios(CodPedido, Fallos) Then
                    nOK += 1
                Else
                    nNo += 1
                End If
            Next
            Fallos.NuevaLinea(nOK & " documentos con la tarifa reasignada")
            If nNo <> 0 Then Fallos.NuevaLinea(nNo & " documentos que NO han sido reasignados.")
            Fallos.ShowDialog()

            LInfo.Text = infoBk

        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            ' The cursor is reset to default whether the loop ends normally or through the Catch.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub EmailOrdenCompraMenuItem_Click(sender As Object, e As EventArgs) Handles EmailOrdenCompraMenuItem.Click
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If
            Dim CodS As String()
            CodS = StrT.Datos.Grid.Seleccion(_StrGrid)
            ' The whole selection goes to PedC.EnviarPorEmail in one call, without empty-code
            ' filtering or a Nothing check here.
            StrT.Doc.PedC.EnviarPorEmail(CodS)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub OkTicketMenuItem_Click(sender As Object, e As EventArgs) Handles OkTicketMenuItem.Click
        Try
            Dim sPath As String
            ' Obtains a path, then parses it into ticket records; a Nothing or empty result stops
            ' before any document is created.
            sPath = PelvoTra.__OkTicket.__LeerArchivoCSV("")
            Dim Albs As List(Of PelvoTra.__OkTicket.Str_OkTicket)
            Albs = PelvoTra.__OkTicket.__LeerContenidoCSV(sPath)
            If Albs Is Nothing OrElse Albs.Count = 0 Then MsgBox("No hay tickets") : Exit Sub
            ImportarTickets(Albs)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Imports every ticket into one shared message list and shows it once at the end, including
    ''' when the list is empty.
    ''' </summary>
    Private Function ImportarTickets(ByVal tickets As List(Of PelvoTra.__OkTicket.Str_OkTicket)) As Boolean
        Try
            Dim LM As New FListaMensajes
            If tickets Is Nothing OrElse tickets.Count = 0 Then
                LM.NuevaLinea("No hay tickets")
            Else
                For Each ticket As PelvoTra.__OkTicket.Str_OkTicket In tickets
                    ImportarTicket(ticket, LM)
                Next
            End If
            LM.ShowDialog()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds one closed document from a ticket and logs its code to fLog; an exception shows an
    ''' error and returns False, and the caller moves on to the next ticket.
    ''' </summary>
    Private Function ImportarTicket(ByVal ticket As PelvoTra.__OkTicket.Str_OkTicket, ByVal fLog As FListaMensajes) As Boolean
        Try
            '***** Detecta usuario *****
            '"Numero","Fecha","NºCliente","Razón social","Referencia","Concepto","Usuario","Familia","Categoria","Producto","Cantidad","Precio","Importe linea","Observacion"
            Dim Tercero As String = _ST.Core.ParametroConfiguracion("AcreedorGenerico")
            ' With no AcreedorGenerico setting the tercero falls back to "0" for the centre lookup
            ' and the header.
            If Tercero = "" Then Tercero = "0"
            ' A missing CIF is only logged; the import continues with an empty G_NIF.
            If ticket.cif = "" Then fLog.NuevaLinea("No existe CIF")
            Dim CodCentro As String = ""
            Dim CodTipoCentro As String = ""
            ' The centre is found by tercero plus the ticket's usuario matched against EMAIL; the
            ' first two columns give the centre code and its type.
            Dim SqlCentro As String = "SELECT COD_CENTRO,COD_TIPO FROM TB_CENTROS WHERE COD_TERCERO=" & Tercero.SQL_EntreComillas("'") & " AND EMAIL=" & ticket.usuario.SQL_EntreComillas("'")
            Dim Valores As Object() = _Sesion.Db.DimeValorCampos(SqlCentro)
            If Not Valores Is Nothing Then
                CodCentro = Valores(0).ToString
                CodTipoCentro = Valores(1).ToString
            Else
                ' When no centre matches, the type is set to "AC" and the user types the centre
                ' code.
                CodTipoCentro = "AC"
                CodCentro = InputBox("Centro del usuario:" & ticket.usuario)
            End If
            '***** Generamos un doc. *****
            Dim Ref As String = StrT.Doc.AlbC.GrabarCabecera(ticket.fecha, ticket.fecha, CodTipoCentro, Tercero, CodCentro, "", "", "", "", "", "", "", "", "", "", "", ticket.observacion, "", False, "", "", "", "", "", "", "", False, "", "", False, "", "", "", 0, "", "")
            ' G_NIF, G_RAZON_SOCIAL and REF_TERCERO are written from the ticket after the header
            ' is created.
            StrT.Doc.AlbC.Actualizar(Ref, {"G_NIF", "G_RAZON_SOCIAL", "REF_TERCERO"}, {ticket.cif, ticket.razonSocial, ticket.referencia}, False)
            '***** Buscamos el Código del articulo segun la familia o categoria *****
            Dim CodArticulo As String = _ST.Core.Conexion.CodigosAlternativos.CodigoOrigen("Articulos", "OkTicket", ticket.categoria)
            Dim nombreArticulo As String = ""
' Loop target: if the article has no name the code is cleared and the user is asked again,
' repeating until a code with a name is entered, so an empty input just prompts again.
FinArti:
            nombreArticulo = _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
            If nombreArticulo = "" Then DarMensaje("Art. incorrecto:" & CodArticulo) : CodArticulo = ""
            If CodArticulo = "" Then
                CodArticulo = InputBox("COD.ARTICULO PARA LA CATEGORIA " & ticket.categoria)
                GoTo FinArti
            End If
            '***** Insertamos las lineas *****
            Dim nLinea As Integer = 0
            If ticket.iva_EXE <> 0 Then
                nLinea += 1 : StrT.Doc.AlbC.NuevaLinea(Ref, nLinea, 1, 0, 1, 0, 1, CodArticulo, nombreArticulo, ticket.iva_EXE, "EXE", 0)
            End If
            If ticket.iva_SRD <> 0 Then
                nLinea += 1 : StrT.Doc.AlbC.NuevaLinea(Ref, nLinea, 1, 0, 1, 0, 1, CodArticulo, nombreArticulo, ticket.iva_SRD, "SRE", 4)
            End If
            If ticket.iva_RED <> 0 Then
                nLinea += 1 : StrT.Doc.AlbC.NuevaLinea(Ref, nLinea, 1, 0, 1, 0, 1, CodArticulo, nombreArticulo, ticket.iva_RED, "RED10", 10)
            End If
            If ticket.iva_ORD <> 0 Then
                nLinea += 1
                StrT.Doc.AlbC.NuevaLinea(Ref, nLinea, 1, 0, 1, 0, 1, CodArticulo, nombreArticulo, ticket.iva_ORD, "ORD21", 21)
            End If
            '***** Recalculamos y generamos *****
            _ST.Core.Empresa.Docs.AlbC.Calcular(Ref, 0, 0, False)
            ' Calcular runs before Cerrar, so the document is closed after its lines have been
            ' recalculated.
            StrT.Doc.AlbC.Cerrar(Ref, False, True, False, "", "", 0, False)
            fLog.NuevaLinea("gENERADO documento " & Ref)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub SplitCab_SplitGroupPanelCollapsed(sender As Object, e As DevExpress.XtraEditors.SplitGroupPanelCollapsedEventArgs) Handles SplitCab.SplitGroupPanelCollapsed
        Try
            ' Collapsing the split panel refreshes the links for the current grid; errors here are
            ' ignored.
            _ST.Core.Empresa.Docs.RefrescarVinculos(SplitCab, _StrGrid, _ST.Core.Empresa.Docs.AlbC)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SacarEtiquetaResumenMenuItem_Click(sender As Object, e As EventArgs) Handles SacarEtiquetaResumenMenuItem.Click
        Try
            Dim CodPedido As String
            CodPedido = CodPedidoActual()
            ' Uses only the current row from CodPedidoActual, not the multi-row selection.
            StrT.Doc.AlbC.EtiquetaResumenRecepcion(CodPedido)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ActualMostrarFacturaMenuItem_Click(sender As Object, e As EventArgs) Handles ActualMostrarFacturaMenuItem.Click
        Try
            Dim CodPedido As String
            CodPedido = CodPedidoActual()
            ' ParentForm is passed along with the current document code.
            StrT.Doc.AlbC.MostrarFactura(CodPedido, ParentForm)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub EnviarAlbaranMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarAlbaranMenuItem.Click
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If
            Dim Cods As String()
            Cods = StrT.Datos.Grid.Seleccion(_StrGrid)
            ' The selection is passed whole to AlbC.EnviarPorEmail, with no empty-code filtering
            ' here.
            StrT.Doc.AlbC.EnviarPorEmail(Cods)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub CoConformado_VisibleChanged(sender As Object, e As EventArgs) Handles CoConformado.VisibleChanged
        ' The menu item's visibility follows the column's, whenever the column's visibility
        ' changes.
        ConformarMenuItem.Visible = CoConformado.Visible
    End Sub

End Class
End Namespace
