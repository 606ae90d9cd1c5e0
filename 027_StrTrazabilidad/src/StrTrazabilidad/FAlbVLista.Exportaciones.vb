' Menu and button handlers of the sales-note list form that act on the orders selected in
' _StrGrid: sending them through per-delegation sync templates or an external order export,
' requesting their production elements from the warehouse, reassigning packaging, opening the
' invoice, bulk-editing line units and weights from pasted spreadsheet text, and setting planned
' preparation and closing dates. The batch handlers share one pattern: stop if nothing is
' selected, take order codes from Datos.Grid.Seleccion(_StrGrid), process each, tally successes
' and failures in an FListaMensajes and show it. Selection changes on GridView1 keep the
' traceability diagram and, while the split panel is open, the linked documents in step with the
' current order. Most handlers report exceptions through MostrarError.
Imports CalriRia.__Core.__Empresa.__Docs
Imports StrTrazabilidad.__Grid
Imports SW
Imports SW.Vista
Imports StrTrazabilidad.__Fec
Imports StrExtensiones
Imports StrProduccion.__ProdExpedicion
Imports DevExpress.Utils
Imports SL.__DB
Imports DevExpress.Data
Imports SW.Util
Imports StrOffice
Imports StrTrazabilidad.StrT
Imports SW.__DB
Imports CalriRia.__Core.__Empresa
Imports System.Drawing.Text
Imports StrDiagram
Imports StrSincro
Imports CalriRia.__Core.__Empresa.__Docs.__AlbV
Imports StrTrazabilidad.__Doc

Namespace StrTrazabilidad
Partial Public Class FAlbVLista
    Inherits System.Windows.Forms.Form

#Region "Campos privados"
    ''' <summary>
    ''' Date text boxes for the planned preparation and closing ranges; each is filled by its own
    ''' calendar button further down.
    ''' </summary>
    Public WithEvents TPreparacionPrevFin As System.Windows.Forms.TextBox
    Public WithEvents TPreparacionPrevIni As System.Windows.Forms.TextBox
    Public WithEvents TCierrePrevFin As System.Windows.Forms.TextBox
    Public WithEvents TCierrePrevIni As System.Windows.Forms.TextBox
#End Region

    ''' <summary>
    ''' Runs a sync template for each selected order and lists OK or error per order, followed by
    ''' the totals.
    ''' </summary>
    Private Sub ExportarStrSincroMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarStrSincroMenuItem.Click
        Try
            If _StrGrid.GridV.SelectedRowsCount = 0 Then
                MsgBox("NO HAY NINGUN PEDIDO SELECCIONADO")
                Exit Sub
            End If
            Dim Err As New FListaMensajes
            Dim Fmt As String
            Dim Pedidos As String()
            Dim Ok As Integer
            Dim Fallo As Integer

            ' General template, read once and used for any order whose delegation has no template
            ' of its own.
            Fmt = _St.Core.ParametroConfiguracion("AlbVSincroFmt")
            Pedidos = Datos.Grid.Seleccion(_StrGrid)
            For Each CodPedido As String In Pedidos
                If CodPedido <> "" Then
                    Dim Delegacion As String
                    Dim FmtPedido As String

                    ' The template key is the prefix plus the order's delegation code, e.g.
                    ' delegation "03" looks up "AlbVSincroFmt03"; if that is empty, the general
                    ' value read above is used.
                    Delegacion = Doc.AlbV.DimeValorCampo(CodPedido, "SIGES_CDDELEGA")
                    FmtPedido = _St.Core.ParametroConfiguracion("AlbVSincroFmt" & Delegacion)
                    If FmtPedido = "" Then
                        FmtPedido = Fmt
                    End If
                    ' An order with no template at either level is logged but counted in neither
                    ' Ok nor Fallo, so the totals can add up to less than the selection.
                    If FmtPedido = "" Then
                        Err.NuevaLinea("No se ha definido la plantilla:" & "AlbVSincroFmt" & Delegacion & " para el pedido: " & CodPedido)
                    Else
                        Dim Sincro As New ClSincro

                        ' The filter restricts the template to this one order, with the code
                        ' quoted by PonComillas; the same connection is passed for both database
                        ' arguments.
                        If Sincro.EjecutarPlantilla(_Sesion.Db, _Sesion.Db, FmtPedido, "C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), "", "") Then
                            Err.NuevaLinea("OK: " & CodPedido & " - Plantilla:" & FmtPedido)
                            Ok = Ok + 1
                        Else
                            Err.NuevaLinea("*** ERROR: " & CodPedido & " - Plantilla:" & FmtPedido)
                            Fallo = Fallo + 1
                        End If
                    End If
                End If
            Next
            Err.NuevaLinea(Ok & " pedidos traspasados correctamente")
            If Fallo > 0 Then
                Err.NuevaLinea(Fallo & " ERRORES **** ")

            End If
            Err.ShowDialog()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Exports each selected order through Doc.PedV.ExportarSgiRoss, which receives Err and adds
    ''' its own lines. The summary is then written to a log file, mailed, and shown.
    ''' </summary>
    Private Sub ExportarASGIROSSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarSeleccionSgiMenuItem.Click
        Try
            Dim Ok As Integer
            Dim Fallo As Integer
            Dim Pedidos As String()
            If _StrGrid.GridV.SelectedRowsCount = 0 Then
                MsgBox("NO HAY NINGUN PEDIDO SELECCIONADO")
                Exit Sub
            End If
            Dim Err As New FListaMensajes
            Pedidos = Datos.Grid.Seleccion(_StrGrid)
            ' Unlike the sync export, empty codes are not filtered here and are passed on to the
            ' export call.
            For Each CodPedido As String In Pedidos
                If Doc.PedV.ExportarSgiRoss(CodPedido, Err) Then
                    Ok = Ok + 1
                Else
                    Fallo = Fallo + 1
                End If
            Next
            Err.NuevaLinea(Ok & " pedidos traspasados correctamente")
            If Fallo > 0 Then
                Err.NuevaLinea(Fallo & " ERRORES **** ")

            End If
            Dim Fich As String

            ' The log is saved before the mail and the dialog, so the file already holds the
            ' totals added just above.
            Fich = _St.Core.ParametroConfiguracion("PedVArchivoLogSGI")
            Err.Grabar(Fich, 0)
            ' The mail carries both counters and the message list; "SgiPedVMailPara" is the
            ' configuration key passed for the recipients.
            Utilidades.EnviarEmail("Pedidos a SGI/ROSS:", "SgiPedVMailPara", Ok, Fallo, Err, True)
            Err.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ' The elements of the selected notes requested from the MECALUX warehouse, each as the elements
    ' list's "Generar archivo de expedición MECALUX" does (FElementosLista.EtiquetasMecalux.vb): template
    ' MecaluxSolicitarElem, then location UbicaSalidaMecalux.
    Private Sub ExportarASGAMecaluxMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarASGAMecaluxMenuItem.Click
        Try
            If _StrGrid.GridV.SelectedRowsCount = 0 Then MsgBox("NO HAY NINGUN PEDIDO SELECCIONADO") : Exit Sub
            ' Read once and reused for every element of every selected order.
            Dim Plantilla As String = _St.Core.ParametroConfiguracion("MecaluxSolicitarElem")
            Dim Asignados As Integer
            For Each CodPedido As String In Datos.Grid.Seleccion(_StrGrid)
                ' Each row is a production element linked to the order through COD_PEDIDO_VENTA;
                ' @p0 is bound to CodPedido rather than concatenated into the SQL.
                For Each r As DataRow In ConsultaDT(_Sesion.Db, "SELECT ID FROM " & _St.Core.Empresa.ProduccionElementos.Tabla & " WHERE COD_PEDIDO_VENTA=@p0", CodPedido).Rows
                    ' Only elements whose request succeeds are counted and moved; failures are not
                    ' reported individually.
                    If _St.Core.Empresa.Almacen.Mecalux.Solicitar(r(0).ToString, Plantilla, LInfo) Then
                        Asignados += 1
                        Dim Ubicacion As String = _St.Core.ParametroConfiguracion("UbicaSalidaMecalux")
                        ' With no configured exit location the element goes to "MECA_EXP"; the
                        ' last argument False is passed unchanged to CambiarUbicacion.
                        _St.Core.Empresa.ProduccionElementos.CambiarUbicacion(r(0).ToString, If(Ubicacion = "", "MECA_EXP", Ubicacion), False, "")
                        ' The wait is 5000 ms after each successful request, so 12 accepted
                        ' elements keep this handler busy for at least one minute.
                        SL.Sistema.Pausa(5000)
                    End If
                Next
            Next
            ' The count is of elements, not orders.
            MsgBox(Asignados & " elementos asignados")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ObservacionesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ObservacionesToolStripMenuItem.Click
        _St.Core.Empresa.EDI.RecAdvObs.WinPantallaMaestro(Me.ParentForm, "")
    End Sub


    Private Sub DetalleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetalleToolStripMenuItem.Click
        _St.Core.Empresa.EDI.RecAdvCan.WinPantallaMaestro(Me.ParentForm, "")
    End Sub

    Private Sub CasacionAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles CasacionAlbaranesMenuItem.Click
        Doc.AlbV.MostrarCasacion(Me.ParentForm)
    End Sub


    ''' <summary>
    ''' Reassigns packaging for each selected row after confirmation and reports how many calls
    ''' returned True.
    ''' </summary>
    Private Sub ReasignarPuntoVerdeMenuItem_Click(sender As Object, e As EventArgs) Handles ReasignarPuntoVerdeMenuItem.Click
        Try
            Dim tdatos As Data.DataTable
            ' This overload returns a DataTable whose first column holds the order code; Nothing
            ' is treated as no selection.
            tdatos = _StrGrid.Seleccion()
            If tdatos IsNot Nothing Then
                If MsgBox("¿Está seguro de que desea reasignar el punto verde?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                    Util.DarMensaje("Cancelado")
                    Exit Sub
                End If
                Dim NumOk As Integer = 0
                For Each CampoId As DataRow In tdatos.Rows
                    Dim CodPedido As String

                    CodPedido = CampoId.Item(0).ToString()
                    ' Failures are not listed; the message reports only the successes.
                    If _St.Core.Empresa.Envases.AsignaEnvasesAlbaran("", CodPedido, True) Then
                        NumOk = NumOk + 1
                    End If
                Next
                MsgBox(NumOk & " albaranes con punto verde reasignado")
            Else
                MsgBox("No hay selección")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub PictTrazaDocs_Click(sender As Object, e As EventArgs) Handles PictTrazaDocs.Click
    End Sub

    Private Sub ActualVerFacturaMenuItem_Click(sender As Object, e As EventArgs) Handles ActualVerFacturaMenuItem.Click
        Try
            Dim CodPedido As String
            ' An empty code means there is no current document, and the user is asked to select
            ' one.
            CodPedido = DimeCodPedidoActual(True)
            If CodPedido <> "" Then
                ' NumFra starts empty and is the number PantallaEditar opens once EstaFacturado
                ' returns True.
                Dim NumFra As String = ""

                If _St.Core.Empresa.Docs.AlbV.EstaFacturado(CodPedido, NumFra) Then
                    Doc.Fra.PantallaEditar(Nothing, False, NumFra)
                Else
                    MsgBox("El documento no está facturado")
                End If
            Else
                Util.DarMensaje("Seleccione antes el documento")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Points the traceability diagram at the current note, or clears it with an empty code.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        Try
            Dim CodDoc As String
            CodDoc = DimeCodPedidoActual(False)
            If CodDoc <> "" Then
                _graficoTraza.AsignarDocPrincipal(__GraficoTrazabilidadDocs.TiposDoc.AlbV, CodDoc, "")
            Else
                _graficoTraza.AsignarDocPrincipal(__GraficoTrazabilidadDocs.TiposDoc.AlbV, "", "")
            End If
            ' Linked documents are reloaded only while the SplitCCab panel is expanded, so
            ' scrolling through the grid does no work for a hidden panel.
            If SplitCCab.Collapsed = False Then
                _St.Core.Empresa.Docs.RefrescarVinculos(SplitCCab, _StrGrid, _St.Core.Empresa.Docs.AlbV)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SplitCCab_SplitGroupPanelCollapsed(sender As Object, e As DevExpress.XtraEditors.SplitGroupPanelCollapsedEventArgs) Handles SplitCCab.SplitGroupPanelCollapsed
        Try
            ' No Collapsed check here, so the links are refreshed on each collapse-state change of
            ' the panel.
            _St.Core.Empresa.Docs.RefrescarVinculos(SplitCCab, _StrGrid, _St.Core.Empresa.Docs.AlbV)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parses rows pasted from a spreadsheet (tab-separated: order, line, article, units, optional
    ''' kilos) and updates UDS and PESO in TB_ELEM_PEDIDO, checking that the order is still open
    ''' before changing it.
    ''' </summary>
    Private Function ReasignarUnidadesDesdeExcel() As Boolean

        Try
            If MsgBox("Debe pegar desde un Excel los siguientes datos:  COD_PEDIDO, LINEA, COD_ARTICULO, UD_PEDIDO, (KG_PEDIDO)", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Exit Function
            End If
            Dim Str As String = ""

            If SW.Util.StrInputBox("Pedido-Linea-Articulo-Ud-(kg)", Str, False, False, "", False, True, False, False) = False Then
                Util.DarMensaje("Cancelado")
                Exit Function
            End If
            Dim Err As New FListaMensajes
            ' Spreadsheet text usually ends lines with CR LF; turning them into LF before
            ' splitting keeps a stray CR out of the last field of each row.
            Str = Str.Replace(vbCrLf, vbLf)
            Dim TLineas() As String
            TLineas = Str.Split(vbLf)
            Dim Act As Integer = 0
            Dim Fallos As Integer = 0
            Dim CodPedido As String

            CodPedido = ""
            For Each Lin As String In TLineas
                ' Blank lines, such as the trailing one a spreadsheet copy adds, are skipped
                ' without counting.
                If String.IsNullOrWhiteSpace(Lin) Then
                Else
                    Dim TCampos() As String
                    TCampos = Lin.Split(vbTab)
                    ' An upper bound below 3 means fewer than four fields, e.g. "P1<tab>3<tab>A"
                    ' has bound 2 and is logged as a failure.
                    If TCampos.GetUpperBound(0) < 3 Then
                        Err.NuevaLinea("Faltan campos en la línea: " & Lin)
                        Fallos = Fallos + 1
                    Else
                        Dim CodPed As String
                        Dim Linea As String
                        Dim CodArt As String
                        Dim UdsTxt As String
                        Dim PesoTxt As String

                        CodPed = TCampos(0)
                        Linea = TCampos(1)
                        CodArt = TCampos(2)
                        UdsTxt = TCampos(3)
                        PesoTxt = ""
                        If TCampos.GetUpperBound(0) > 3 Then
                            PesoTxt = TCampos(4)
                        End If
                        Dim SePuedeModificar As Boolean = True
                        ' CodPedido remembers the last order found open, so consecutive rows of
                        ' that order skip EstaCerrado. A closed order is never stored, so each of
                        ' its rows checks again, logs the message and counts as a failure.
                        If CodPed = CodPedido Then
                        Else
                            If _St.Core.Empresa.Docs.AlbV.EstaCerrado(CodPed, Date.MinValue, False, False, "", "", "", "") Then
                                SePuedeModificar = False
                                Err.NuevaLinea("El pedido " & CodPed & " ya está cerrado y no se puede modificar")
                            Else
                                CodPedido = CodPed
                            End If
                        End If

                        If SePuedeModificar Then
                            ' A row with neither units nor kilos counts as updated without
                            ' touching the database.
                            If UdsTxt.Trim = "" AndAlso PesoTxt.Trim = "" Then
                                Act = Act + 1
                            Else
                                Dim Uds As Decimal, Peso As Decimal
                                Dim StrUpd As String

                                Uds = UdsTxt.A_Decimal
                                Peso = PesoTxt.A_Decimal
                                StrUpd = "UPDATE TB_ELEM_PEDIDO SET"
                                ' The SET clause is built from whichever values are present: units
                                ' "5" alone gives "SET UDS=5", kilos "2.5" alone gives "SET
                                ' PESO=2.5", and both give "SET UDS=5,PESO=2.5". A_Numero formats
                                ' each number for SQL.
                                If UdsTxt = "" Then
                                    StrUpd = StrUpd & " "
                                Else
                                    StrUpd = StrUpd & " UDS=" & _St.Core.dbE.SQL.A_Numero(CDbl(Uds))
                                    If PesoTxt <> "" Then
                                        StrUpd = StrUpd & ","
                                    End If
                                End If
                                If PesoTxt <> "" Then
                                    StrUpd = StrUpd & "PESO=" & _St.Core.dbE.SQL.A_Numero(CDbl(Peso))
                                End If
                                ' The row is identified by order, SIGES_NMLINEA and article
                                ' together; the line number is converted with A_Integer.
                                StrUpd = StrUpd & " WHERE COD_PEDIDO=" & CodPed.SQL_EntreComillas("'")
                                StrUpd = StrUpd & " AND SIGES_NMLINEA=" & Linea.A_Integer
                                StrUpd = StrUpd & " AND COD_ARTICULO=" & CodArt.SQL_EntreComillas("'")
                                ' Zero affected rows, e.g. an article code that is not on that
                                ' line, counts as a failure and logs the pasted line.
                                If _St.Core.dbE.EjecutarSql(StrUpd, False) <> 0 Then
                                    Act = Act + 1
                                Else
                                    Fallos = Fallos + 1
                                    Err.NuevaLinea("Error actualizando línea:" & Lin)

                                End If
                            End If
                        Else
                            Fallos = Fallos + 1
                        End If
                    End If
                End If
            Next
            Err.NuevaLinea(Act & " registros actualizados")
            If Fallos <> 0 Then
                Err.NuevaLinea(Fallos & " fallos ***************")
            End If
            Err.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

    Private Sub ReasignarUnidadesDesdeExcelMenuItem_Click(sender As Object, e As EventArgs) Handles ReasignarUnidadesDesdeExcelMenuItem.Click
        ReasignarUnidadesDesdeExcel()
    End Sub

    Private Sub ActualGenerarExcelMenuItem_Click(sender As Object, e As EventArgs) Handles ActualGenerarExcelMenuItem.Click
        Try
            Dim CodPedido As String
            CodPedido = DimeCodPedidoActual(True)
            If CodPedido <> "" Then
                Dim FmtExcel As String
                ' An empty format means the user cancelled the format selection.
                FmtExcel = _St.Core.Empresa.Docs.AlbV.WinPantallaSeleccionarExcelerator()
                If FmtExcel = "" Then
                    Util.DarMensaje("Cancelado")
                    Exit Sub
                End If
                ' The Excel file is built for the current note only, in the chosen format.
                _St.Core.Empresa.Docs.AlbV.GenerarExcel(CodPedido, FmtExcel, "", True, False, "")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub GenerarHTMLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarHTMLToolStripMenuItem.Click
        Try
            Dim CodPedido As String
            CodPedido = DimeCodPedidoActual(True)
            If CodPedido <> "" Then
                Dim FmtExcel As String
                FmtExcel = _St.Core.Empresa.Docs.AlbV.WinPantallaSeleccionarExcelerator()
                If FmtExcel = "" Then
                    Util.DarMensaje("Cancelado")
                    Exit Sub
                End If

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each calendar button writes its date into the text box it is paired with.
    ''' </summary>
    Private Sub BCierrePrevIni_Click(sender As Object, e As EventArgs) Handles BCierrePrevIni.Click
        Util.MostrarCalendario(TCierrePrevIni, "")
    End Sub

    Private Sub BCierrePrevFin_Click(sender As Object, e As EventArgs) Handles BCierrePrevFin.Click
        Util.MostrarCalendario(TCierrePrevFin, "")
    End Sub

    Private Sub BPreparacionPrevIni_Click(sender As Object, e As EventArgs) Handles BPreparacionPrevIni.Click
        Util.MostrarCalendario(TPreparacionPrevIni, "")
    End Sub

    Private Sub BPreparacionPrevFin_Click(sender As Object, e As EventArgs) Handles BPreparacionPrevFin.Click
        Util.MostrarCalendario(TPreparacionPrevFin, "")
    End Sub

    ''' <summary>
    ''' Writes the entered date into the PreparacionPrev column of the note header table for every
    ''' selected row, matching rows by COD_PEDIDO.
    ''' </summary>
    Private Sub FechaDePreparacionPrevistaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FechaDePreparacionPrevistaToolStripMenuItem.Click
        Try
            Dim NuevaFecha As String = ""
            If Util.StrInputBox("Fecha de fabricación prevista", NuevaFecha, False, True, "", False, False, False, False) Then
                Datos.CambiarSeleccion(Seleccion(), _St.Core.Empresa.Docs.TablaAlbVCab, "PreparacionPrev", "Fecha de fabricación", True, NuevaFecha, "", "COD_PEDIDO", LInfo)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")

        End Try
    End Sub

    ''' <summary>
    ''' Same as the preparation date, but for the CierrePrev column.
    ''' </summary>
    Private Sub FechaDeCierrePrevistaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FechaDeCierrePrevistaToolStripMenuItem.Click
        Try
            Dim NuevaFecha As String = ""
            If Util.StrInputBox("Fecha de cierre prevista", NuevaFecha, False, True, "", False, False, False, False) Then
                Datos.CambiarSeleccion(Seleccion(), _St.Core.Empresa.Docs.TablaAlbVCab, "CierrePrev", "Fecha de cierre previsto", True, NuevaFecha, "", "COD_PEDIDO", LInfo)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
