' Runs the toolbar and menu actions of a form that lists documents in the grid `_StrGrid`, passing
' the current row's code or each selected code to the `AlbV` document services under
' `_ST.Core.Empresa.Docs` or `Doc`. The batch handlers walk `Datos.Grid.Seleccion(_StrGrid)`, skip
' empty codes, count the calls that return True (and often the ones that return False), then
' report the totals in a message box. Only annulling and deleting reload the list afterwards,
' through `RellenaLV`. Most handlers catch every exception and show it with
' `SW.Util.MostrarError`. The print dropdown items are shared between `TSB_Imprimir` and
' `ActualImprimirMenuItem` by moving them back and forth when the dropdown opens and closes.
Imports CalriRia.StrT
Imports DorraLor.StrGrid.Columnas
Imports DevExpress.Utils
Imports StrInformes
Imports DevExpress.XtraLayout.Customization
Imports StrTrazabilidad
Imports System.Drawing.Printing
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FAlbVLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses which new-document screen `TSB_Nuevo` opens: index 1 opens the `AlbV` screen, and
    ''' every other index, including -1 when nothing is selected, opens the `Pedidos` screen.
    ''' </summary>
    Public WithEvents CoPreparados As ComboBox
    ''' <summary>
    ''' Filled by `SeleccionarTercerosInternos` when `BTerceroInterno` is clicked.
    ''' </summary>
    Public WithEvents TTerceroInterno As TextBox

    Private Sub TSB_Nuevo_ButtonClick(sender As Object, e As EventArgs) Handles TSB_Nuevo.ButtonClick
        Try
            ' For example, with the second entry chosen, `SelectedIndex` is 1 and
            ' `AlbV.PantallaNuevo` runs; with the first entry chosen, it is 0 and
            ' `Pedidos.PantallaNuevo` runs.
            Select Case CoPreparados.SelectedIndex
                Case 1
                    StrT.Doc.AlbV.PantallaNuevo(MdiParent, "", "", "")
                Case Else
                    StrT.Doc.Pedidos.PantallaNuevo(False, MdiParent, "", "")
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#Region "Imprimir"
    ''' <summary>
    ''' Returns the dropdown items to `ActualImprimirMenuItem`. A `ToolStripItem` can belong to only
    ''' one collection, so adding an item to the other menu takes it out of this one; looping from
    ''' the last index down keeps the remaining indexes valid while the source shrinks.
    ''' </summary>
    Private Sub TSB_Imprimir_DropDownClosed(sender As Object, e As EventArgs) Handles TSB_Imprimir.DropDownClosed
        Try
            ' Each move adds the items in reverse order, so an open followed by a close restores
            ' the order they had in `ActualImprimirMenuItem`.
            For i As Integer = TSB_Imprimir.DropDownItems.Count - 1 To 0 Step -1
                Dim MenuItem As ToolStripItem = TSB_Imprimir.DropDownItems(i)
                ActualImprimirMenuItem.DropDownItems.Add(MenuItem)
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Borrows the items of `ActualImprimirMenuItem` so the toolbar dropdown shows the same
    ''' entries; `DropDownClosed` must give them back, or the other menu stays empty.
    ''' </summary>
    Private Sub TSB_Imprimir_DropDownOpening(sender As Object, e As EventArgs) Handles TSB_Imprimir.DropDownOpening
        Try
            For i As Integer = ActualImprimirMenuItem.DropDownItems.Count - 1 To 0 Step -1
                Dim MenuItem As ToolStripItem = ActualImprimirMenuItem.DropDownItems(i)
                TSB_Imprimir.DropDownItems.Add(MenuItem)
            Next
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Asignaciones de campos"
    Private Sub AsignarTRANSPORTISTAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarTRANSPORTISTAToolStripMenuItem.Click
        ' Writes the `TRANSPORTISTA` column of the header table for every selected row, keyed by
        ' `COD_PEDIDO`, with `LInfo` passed along. The 12-character limit appears only in the
        ' prompt text and is not checked here.
        Datos.CambiarSeleccion(Seleccion(), _ST.Core.Empresa.Docs.TablaAlbVCab, "TRANSPORTISTA", "Transportista (max. 12 caracteres)", True, "", "", "COD_PEDIDO", LInfo)
    End Sub

    Private Sub AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem.Click
        ' Same as the transporter handler but for the `REF_TTE` column; the 22-character limit is
        ' only stated in the prompt.
        Datos.CambiarSeleccion(Seleccion(), _ST.Core.Empresa.Docs.TablaAlbVCab, "REF_TTE", "Referencia del transportista (max. 22 caracteres)", True, "", "", "COD_PEDIDO", LInfo)
    End Sub

    Private Sub AsignarCOSTEDETRANSPORTEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarCOSTEDETRANSPORTEToolStripMenuItem.Click
        ' Same pattern for `COSTE_TTE_EUR`; no numeric check is made here on the value entered.
        Datos.CambiarSeleccion(Seleccion(), _ST.Core.Empresa.Docs.TablaAlbVCab, "COSTE_TTE_EUR", "Coste de transportista", True, "", "", "COD_PEDIDO", LInfo)
    End Sub

    ''' <summary>
    ''' Lets the user type any column name and value. It does nothing at all without the
    ''' `AlbV_Editar` permission, an empty column name aborts, and cancelling the value box aborts.
    ''' </summary>
    Private Sub AsignarOtroCampoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarOtroCampoToolStripMenuItem.Click
        Try
            If _ST.Core.Permisos.TienePermisos("AlbV_Editar", False) Then
                Dim NombreCampo As String = InputBox("Campo a cambiar", "", "")
                If NombreCampo <> "" Then
                    Dim Nuevo As String = ""
                    If SW.Util.StrInputBox("Valor a asignar:", Nuevo, False, False, "Cambiar valor del campo " & NombreCampo, False, False, False, False) Then
                        ' Unlike the fixed-column handlers, this passes the typed value as `Nuevo`
                        ' with an empty prompt text.
                        Datos.CambiarSeleccion(Seleccion(), _ST.Core.Empresa.Docs.TablaAlbVCab, NombreCampo, "", True, Nuevo, "", "COD_PEDIDO", LInfo)
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Asks for a printer once and reuses the same `PrinterSettings` for every selected order, so
    ''' all of them go to one printer; cancelling the dialog prints nothing.
    ''' </summary>
    Private Sub SeleccionImprimirPedidosMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionImprimirPedidosMenuItem.Click
        Try
            Dim cfg As New PrinterSettings
            If SW.Impresora.Mostrar(cfg) = DialogResult.OK Then
                Dim Cont As Integer
                For Each CoPedido As String In Datos.Grid.Seleccion(_StrGrid)
                    If CoPedido <> "" Then
                        If _ST.Core.Empresa.Docs.AlbV.ImprimirPedido(CoPedido, "", False, False, cfg) Then
                            Cont += 1
                        End If
                    End If
                Next
                ' The count includes only calls to `ImprimirPedido` that returned True; failures
                ' and empty codes are not counted and are not reported.
                MsgBox(Cont & " pedidos impresos")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the toolbar button and the menu item; any exception from closing is swallowed
    ''' without a message.
    ''' </summary>
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click, CerrarPantallaToolStripMenuItem.Click
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

#Region "Herramientas editar doc"

    Private Sub CabeceraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CabeceraToolStripMenuItem.Click
        Try
            ' `DimeCodPedidoActual(True)` yields the current row's code; an empty result means
            ' there is no current document, and nothing is opened.
            Dim CoPedido As String = DimeCodPedidoActual(True)
            If CoPedido <> "" Then
                ' The letter chooses the record set to edit; this file also uses "L", "R" and "I".
                _ST.Core.Empresa.Docs.AlbV.EditarRegistros(CoPedido, "C")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LíneasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LíneasToolStripMenuItem.Click
        Try
            Dim CoPedido As String = DimeCodPedidoActual(True)
            If CoPedido <> "" Then
                _ST.Core.Empresa.Docs.AlbV.EditarRegistros(CoPedido, "L")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ContadoresMenuItem_Click(sender As Object, e As EventArgs) Handles ContadoresMenuItem.Click
        ' Opens the counters for the "AV" series; this call is not wrapped in Try, so errors are
        ' not routed through `MostrarError`.
        Datos.Contadores.Mostrar("AV")
    End Sub

    Private Sub ClientesMenuItem_Click(sender As Object, e As EventArgs) Handles ClientesMenuItem.Click
        Datos.Terceros.PantallaLista(MdiParent, "C", False)
    End Sub

    Private Sub ArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles ArticulosMenuItem.Click
        Datos.Articulos.PantallaLista(MdiParent, False)
    End Sub
    ''' <summary>
    ''' Annuls every selected code after one yes/no confirmation. `Obs` stays empty and is passed to
    ''' every `Anular` call.
    ''' </summary>
    Private Sub SeleccionAnularMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionAnularMenuItem.Click
        Try
            Dim Obs As String = ""
            If MsgBox("¿Está seguro de que desea anular los albaranes seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim Cont As Integer
                For Each CoAlbvCab As String In Datos.Grid.Seleccion(_StrGrid)
                    If CoAlbvCab <> "" Then
                        If Doc.AlbV.Anular(CoAlbvCab, Obs, False, "") Then
                            Cont += 1
                        End If
                    End If
                Next
                ' Only successful annulments are counted, and failures are not reported.
                ' `RellenaLV` reloads the grid so the annulled documents show their new state.
                MsgBox(Cont & " pedidos anulados")
                RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Conformar"
    ''' <summary>
    ''' Conforms the selection with no confirmation and no reload of the list. For example, with 5
    ''' selected codes where 3 succeed, the message is "3 pedidos conformados", a line break, then
    ''' "Fallos:2".
    ''' </summary>
    Private Sub ConformarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConformarToolStripMenuItem.Click
        Try
            Dim Cont As Integer
            Dim ContFallos As Integer
            For Each CoAlbvCab As String In Datos.Grid.Seleccion(_StrGrid)
                If CoAlbvCab <> "" Then
                    If Doc.AlbV.Conformar(CoAlbvCab) Then
                        Cont += 1
                    Else
                        ContFallos += 1
                    End If
                End If
            Next
            Dim Msg As String = Cont & " pedidos conformados"
            If ContFallos > 0 Then Msg &= vbCrLf & "Fallos:" & ContFallos
            MsgBox(Msg)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub AnularConformaciónToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularConformaciónToolStripMenuItem.Click
        Try
            ' Inside this block, `.ClaveAdministradorOK` refers to `_ST.Core`.
            With _ST.Core
                Dim CoAdmin As String = ""
                Dim Clave As String = ""
                ' Administrator credentials are required before the user is even asked to confirm;
                ' if the check fails, the handler exits without a message.
                If Not .ClaveAdministradorOK(CoAdmin, Clave) Then Exit Sub
                ' The prompt states that only the conformed mark is removed and that warehouse
                ' movements are left as they are.
                If MsgBox("Simplemente se quitará la marca de conformación. No se tocarán los movimientos de almacén.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Cont As Integer
                    Dim ContFallos As Integer
                    For Each CoAlbvCab As String In Datos.Grid.Seleccion(_StrGrid)
                        If CoAlbvCab <> "" Then
                            If Doc.AlbV.Desconformar(CoAlbvCab) Then
                                Cont += 1
                            Else
                                ContFallos += 1
                            End If
                        End If
                    Next
                    Dim Msg As String = Cont & " pedidos desconformados"
                    If ContFallos > 0 Then Msg &= vbCrLf & "Fallos:" & ContFallos
                    MsgBox(Msg)
                End If
            End With
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Deletes through `BorrarWin` after confirmation. Failures are counted in `ContFallos` but are
    ''' not shown; only `ContOk` is reported before the list is reloaded.
    ''' </summary>
    Private Sub SeleccionBorrarMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionBorrarMenuItem.Click
        Try
            If MsgBox("¿Está seguro de que desea borrar los elementos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Dim ContOk As Integer
                Dim ContFallos As Integer
                For Each CoAlbVCab As String In Datos.Grid.Seleccion(_StrGrid)
                    If CoAlbVCab <> "" Then
                        If _ST.Core.Empresa.Docs.AlbV.BorrarWin(CoAlbVCab, False) Then
                            ContOk += 1
                        Else
                            ContFallos += 1
                        End If
                    End If
                Next
                MsgBox(ContOk & " documentos borrados")
                RellenaLV()
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ImprimirALBARANToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirALBARANToolStripMenuItem.Click
        Try
            ' Works on the grid's current row rather than the selection, so exactly one document
            ' is printed.
            Dim CoAlbaran As String = Datos.Grid.Actual(_StrGrid, Nothing)
            If CoAlbaran <> "" Then
                _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaran(CoAlbaran, False, "")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub SeleccionImprimirAlbaranesMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionImprimirAlbaranesMenuItem.Click
        Try
            ' Because of `Or True`, this condition is always True, so the DX printing path runs
            ' whatever `MotorInformes` holds.
            If (_ST.Core.Herramientas.StrInformes.MotorInformes = "DX" Or True) Then
                Dim ConfImp As DrameZa.ControlImpresion.ConfiguracionImpresion = Nothing
                ' Printing runs only when `FijarOpcionesImpresion` returns True, and the same
                ' `ConfImp` and `Logo` values apply to every document in the loop.
                If DrameZa.ControlImpresion.FijarOpcionesImpresion(ConfImp) Then
                    Dim Logo As Boolean = True
                    Dim Cont As Integer
                    For Each CoAlbvCab As String In Datos.Grid.Seleccion(_StrGrid)
                        If CoAlbvCab <> "" Then
                            If _ST.Core.Empresa.Docs.AlbV.ImprimirAlbaranDX(CoAlbvCab, ConfImp, False, Logo, True) Then
                                Cont += 1
                            End If
                            ' The label is updated for every non-empty code, including ones whose
                            ' print failed. `Refresh` repaints it at once, since the loop holds
                            ' the UI thread.
                            LInfo.Text = Cont
                            LInfo.Refresh()
                        End If
                    Next
                    SW.Util.DarMensaje(Cont & " impresas")
                End If
            Else

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#Region "KJ"
    Private Sub SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem.Click
        Try
            ' The dialog is modal and receives its filter from `DimeFiltro("C", "L")` before it is
            ' shown.
            Dim FrmKJ As New FKJ
            FrmKJ.z_Filtro = DimeFiltro("C", "L")
            FrmKJ.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Cerrar"
    Private Sub SeleccionCerrarMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionCerrarMenuItem.Click
        Try

            Dim Cont As Integer
            Dim ContFallos As Integer
            For Each CoAlbvCab As String In Datos.Grid.Seleccion(_StrGrid)
                If CoAlbvCab <> "" Then
                    ' Each selected code is closed with `Date.MinValue` and fixed default
                    ' arguments. There is no confirmation, and the list is not reloaded
                    ' afterwards.
                    If _ST.Core.Empresa.Docs.AlbV.Cerrar(CoAlbvCab, Date.MinValue, False, "", 0, False, False) Then
                        Cont += 1
                    Else
                        ContFallos += 1
                    End If
                End If
            Next
            Dim Msg As String = Cont & " pedidos cerrados"
            If ContFallos > 0 Then Msg &= vbCrLf & "Fallos:" & ContFallos
            MsgBox(Msg)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Removes the closing date from each selected code and reports successes and failures in the
    ''' same format as closing.
    ''' </summary>
    Private Sub QuitarFechaDeCierreMenuItem_Click(sender As Object, e As EventArgs) Handles QuitarFechaDeCierreMenuItem.Click
        Try
            Dim Cont As Integer
            Dim ContFallos As Integer
            For Each CoAlbvCab As String In Datos.Grid.Seleccion(_StrGrid)
                If CoAlbvCab <> "" Then
                    If Doc.AlbV.QuitarFechaDeCierre(CoAlbvCab, False) Then
                        Cont += 1
                    Else
                        ContFallos += 1
                    End If
                End If
            Next

            Dim Msg As String = Cont & " documentos actualizados"
            If ContFallos > 0 Then Msg &= vbCrLf & "Fallos:" & ContFallos
            MsgBox(Msg)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    Private Sub KJCompletarAlbaran_Click(sender As Object, e As EventArgs) Handles KJCompletarAlbaran.Click
        Try
            ' Works only on the current row; an empty code skips the call.
            Dim Pedido As String = DimeCodPedidoActual(True)
            If Pedido <> "" Then
                Doc.AlbV.Expediciones.KjCompletarAlbaran(Pedido, False)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

#End Region

#Region "Preparar --> Conformar"
    ''' <summary>
    ''' Shared by the toolbar button and the menu item; it opens the preparation screen for the
    ''' current document inside the same MDI parent.
    ''' </summary>
    Private Sub TS_Preparar_Click(sender As Object, e As EventArgs) Handles TS_Preparar.Click, ActualPrepararMenuItem.Click
        Try
            Dim Pedido As String = DimeCodPedidoActual(True)
            If Pedido <> "" Then
                _ST.Core.Empresa.Docs.AlbV.WinPantallaPreparar(Pedido, MdiParent)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

    Private Sub BTerceroInterno_Click(sender As Object, e As EventArgs) Handles BTerceroInterno.Click
        ' Lets the user pick internal parties into `TTerceroInterno`.
        _ST.Core.Empresa.Terceros.SeleccionarTercerosInternos(TTerceroInterno, True)
    End Sub

    ''' <summary>
    ''' Sets a percentage discount directly in the header table for each selected code, skipping
    ''' conformed ones, and recalculates each document it tries to update.
    ''' </summary>
    Private Sub AsignarDescuentoMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarDescuentoMenuItem.Click
        Try
            Dim Lin As String = ""
            Dim Cont As Integer
            Dim ContFallo As Integer
            ' The second argument `True` differs from the free-field prompt; cancelling the box
            ' ends the handler without changes.
            If SW.Util.StrInputBox("% de descuento en los albaranes seleccionados:", Lin, True, False, "", False, False, False, False) Then
                ' Text that `A_Double` reads as 0 clears the discount instead of setting it.
                Dim Desc As Double = Lin.A_Double
                If MsgBox("¿Desea asignar un descuento del " & Desc & " % a todos los albaranes seleccionados ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Sql As String
                    For Each CoAlbvCab As String In Datos.Grid.Seleccion(_StrGrid)
                        If CoAlbvCab <> "" Then
                            ' Conformed documents are refused one by one, each with its own
                            ' message, and counted as failures.
                            If _ST.Core.Empresa.Docs.AlbV.EstaConformado(CoAlbvCab, Date.MinValue) Then
                                MsgBox("El albarán " & CoAlbvCab & " no puede actualizarse por estar conformado")
                                ContFallo += 1
                            Else
                                Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET"
                                ' For example, a discount of 0 produces `SET
                                ' TIP_DESC=NULL,DESCUENTO=NULL`, while 10 produces `SET
                                ' TIP_DESC='P',DESCUENTO=` followed by 10 formatted through
                                ' `A_Numero`.
                                If Desc = 0 Then
                                    Sql &= " TIP_DESC=NULL,DESCUENTO=NULL"
                                Else
                                    Sql &= " TIP_DESC='P',DESCUENTO=" & _Sesion.Db.SQL.A_Numero(Desc)
                                End If
                                ' The code is quoted through `PonComillas` before it is appended
                                ' to the statement.
                                Sql &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CoAlbvCab)
                                If _Sesion.Db.EjecutarSql(Sql, False) Then
                                    Cont += 1
                                Else
                                    MsgBox("Error colocando descuento " & CoAlbvCab)
                                    ContFallo += 1
                                End If
                                ' Recalculation runs after every update attempt, whether the
                                ' statement succeeded or not, so stored totals follow the current
                                ' discount.
                                _ST.Core.Empresa.Docs.AlbV.Calcula(CoAlbvCab, False, True)
                            End If
                        End If
                    Next
                    Dim Msg As String = Cont & " albaranes actualizados"
                    ' The failure count combines refusals for conformed documents and statements
                    ' that failed.
                    If ContFallo > 0 Then
                        Msg &= vbCrLf & ContFallo & " albaranes que no pudieron ser actualizados"
                    End If
                    MsgBox(Msg)
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub ResumenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResumenToolStripMenuItem.Click
        Try
            Dim Id As String = DimeCodPedidoActual(True)
            If Id <> "" Then
                ' "R" opens the summary records of the current document.
                _ST.Core.Empresa.Docs.AlbV.EditarRegistros(Id, "R")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub IncidenciasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncidenciasToolStripMenuItem.Click
        Try
            Dim Id As String = DimeCodPedidoActual(True)
            If Id <> "" Then
                ' "I" opens the incidents of the current document.
                _ST.Core.Empresa.Docs.AlbV.EditarRegistros(Id, "I")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates each selected document while showing progress. The outer `Finally` hides the
    ''' progress bar even when the inner `Catch` has handled an error.
    ''' </summary>
    Private Sub RecalcularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecalcularToolStripMenuItem.Click
        Try
            Try
                ' The maximum is the grid's selected-row count. For example, 4 selected rows give
                ' a maximum of 4, and the loop sets values 0, 1, 2 and 3.
                PB.Maximum = _StrGrid.GridV.SelectedRowsCount
                PB.Visible = True
                Dim Cont As Integer
                For Each CoAlbadvCab As String In Datos.Grid.Seleccion(_StrGrid)
                    If CoAlbadvCab <> "" Then
                        ' The value is set before `Cont` is incremented, so the bar shows how many
                        ' documents were finished before the current one. Empty codes neither move
                        ' the bar nor count.
                        PB.Value = Cont
                        _ST.Core.Empresa.Docs.AlbV.Calcula(CoAlbadvCab, False, True)
                        Cont += 1
                    End If
                Next
                MsgBox(Cont & " pedidos calculados")
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        Finally
            PB.Visible = False
        End Try
    End Sub
End Class
End Namespace
