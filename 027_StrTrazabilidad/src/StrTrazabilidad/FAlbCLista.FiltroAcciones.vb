' Turns the form's filter controls into an SQL condition string and handles the menu, button and
' toolbar actions of a document list with a header grid and a lines grid. DimeFiltro reads each
' control and appends one condition per active choice, and the refresh and text export both use
' it. Several actions work on the grid of the selected tab: closing-date removal, cancellation,
' deletion, conformation and recalculation. The bulk actions run only on the header tab (index 0),
' loop over the selected row keys and then call RellenaLV. Table names come from _TablaC, _TablaL
' and _TablaR, and row keys from _StrGrid and _StrGridLineas.
Imports SW.Util

Namespace StrTrazabilidad
Partial Friend Class FAlbCLista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one condition over header alias TablaCab, with lines alias TablaLin used only for the
    ''' article code. Combo indexes pick conditions, and the last option of each combo adds nothing.
    ''' Hidden combos and groups are skipped, so visibility set elsewhere changes the filter. On any
    ''' exception it shows the error and returns "", which callers cannot tell apart from a filter
    ''' with no conditions.
    ''' </summary>
    Private Function DimeFiltro(ByVal TablaCab As String, ByVal TablaLin As String, ByVal IncluirTablaTerceros As Boolean, ByVal IncluirTablaLineas As Boolean, Optional IncluirTablaArticulos As Boolean = False, Optional ByRef NombreTablaTerceros As String = "T") As String
        Try
            ' An empty alias falls back to "T", and because the parameter is ByRef the caller's
            ' variable gets the "T" too.
            If NombreTablaTerceros = "" Then NombreTablaTerceros = "T"

            Dim f As String = ""

            ' Each DimeFiltroSucesivo result is concatenated as it comes back. Only the NUMERO
            ' call passes True in the fifth argument.
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "EMPRESA", TEmpresa.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "DELEGACION", TDelega.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "EJERCICIO", TEjercicio.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "SERIE", TSerie.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "NUMERO", TNumero.Text, False, True, ";")

            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "DEPARTAMENTO", TDepartamento.Text, False, False, ";")

            ' Index 0 keeps rows with no closing date, index 1 keeps rows that have one, and any
            ' other index keeps both.
            Select Case CoRecibido.SelectedIndex
                Case 0
                    f &= " AND " & TablaCab & ".FECHA_CIERRE IS NULL "
                Case 1
                    f &= " AND " & TablaCab & ".FECHA_CIERRE IS NOT NULL "
                Case Else
            End Select

            ' Only applied while the combo is visible: 0 means signatures still pending
            ' (FIRMAS_PTES_APR set), 1 means none pending, 2 means no condition.
            If CoAprobacion.Visible Then
                Select Case CoAprobacion.SelectedIndex
                    Case 0
                        f &= " AND " & TablaCab & ".FIRMAS_PTES_APR IS NOT NULL "
                    Case 1
                        f &= " AND " & TablaCab & ".FIRMAS_PTES_APR IS NULL "
                    Case 2
                        'TODOS
                End Select
            End If

            ' Unconformed counts a NULL ESTADO as 'P'. Conformed accepts both 'C' and 'F'.
            If CoConformado.Visible Then
                If CoConformado.SelectedIndex = 0 Then
                    f &= " AND (" & TablaCab & ".ESTADO IS NULL OR " & TablaCab & ".ESTADO='P') "
                ElseIf CoConformado.SelectedIndex = 1 Then
                    f &= " AND (" & TablaCab & ".ESTADO='C' OR " & TablaCab & ".ESTADO='F') "
                Else
                End If
            End If

            ' Visibility of the FrLiq frame controls whether CoFacturacion is applied at all: 0
            ' means no invoice code, 1 means an invoice code is present.
            If FrLiq.Visible Then
                If CoFacturacion.SelectedIndex = 0 Then
                    f &= " AND " & TablaCab & ".COD_FRA IS NULL "
                ElseIf CoFacturacion.SelectedIndex = 1 Then
                    f &= " AND " & TablaCab & ".COD_FRA IS NOT NULL "
                Else
                End If
            End If

            If TFactura.Text <> "" Then
                f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "COD_FRA", TFactura.Text, False, False, ";")
            End If
            If TCentroCoste.Text <> "" Then
                f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "CENTRO_COSTE", TCentroCoste.Text, False, False, ";")
            End If
            If TExpedientes.Text <> "" Then
                f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "EXPEDIENTE", TExpedientes.Text, False, False, ";")
            End If

            ' The article filter text comes from Utilidades.Filtros.DimeFiltro and is joined with
            ' AND only when that call returns a non-empty fragment.
            Dim fa As String = Utilidades.Filtros.DimeFiltro(CoFiltroArticulos.Text)
            If fa <> "" Then
                f &= " AND " & fa
            End If

            If TCodArt.Text <> "" Then
                ' This is the only condition on the lines alias, so a caller that fills TCodArt
                ' must have TablaLin in its query.
                f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaLin, "COD_ARTICULO", TCodArt.Text, False, False, ";")
            End If

            If CoExportado.SelectedIndex = 0 Then
                ' NULL in CH_EXPORTADO counts as not exported, so rows never flagged still show
                ' under index 0.
                f &= " AND (" & TablaCab & ".CH_EXPORTADO=0 OR  " & TablaCab & ".CH_EXPORTADO IS NULL) "
            ElseIf CoExportado.SelectedIndex = 1 Then
                f &= " AND " & TablaCab & ".CH_EXPORTADO=1 "
            End If

            ' NULL TIPO is grouped with 'D'. The third radio button adds no condition.
            If OMarca_0.Checked Then
                f &= " AND (" & TablaCab & ".TIPO IS NULL OR " & TablaCab & ".TIPO='D') "
            ElseIf OMarca_1.Checked Then
                f &= " AND " & TablaCab & ".TIPO='N' "
            ElseIf OMarca_2.Checked Then
                'todos
            End If


            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "TIPO_TERCERO", TTipo.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "COD_TERCERO", TTercero.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "COD_CENTRO", TCentro.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "TERCERO_INTERNO", TTercerosInternos.Text, False, False, ";")
            f = f & _Sesion.Db.SQL.DimeFiltroSucesivo(TablaCab, "DEP_ORIGEN", TDepOrigen.Text, False, False, ";")

            ' FECHA_ENTREGA range bounded by TFecha_0 and TFecha_1. The closing-date range below
            ' is applied only while its group box is visible.
            f = f & _Sesion.Db.SQL.CondicionFechas(TablaCab & ".FECHA_ENTREGA", TFecha_0.Text, TFecha_1.Text, True, False)

            If GrFechaCierre.Visible Then
                f = f & _Sesion.Db.SQL.CondicionFechas(TablaCab & ".FECHA_CIERRE", TFecha_2.Text, TFecha_3.Text, True, False)
            End If

            If CoAnulacion.SelectedIndex = 0 Then
                f &= " AND " & TablaCab & ".FECHA_ANULACION IS NULL"
            ElseIf CoAnulacion.SelectedIndex = 1 Then
                f &= " AND " & TablaCab & ".FECHA_ANULACION IS NOT NULL"
            End If

            ' An optional extra condition from configuration, where each "[C]" becomes the header
            ' alias. For example, "[C].SERIE='A'" with TablaCab "C" becomes " AND C.SERIE='A'".
            Dim ff As String = _ST.Core.ParametroConfiguracion("AlbCListaFiltro")
            If ff <> "" Then
                ff = ff.Replace("[C]", TablaCab)
                f &= " AND " & ff
            End If

            ' Every hand-built fragment starts with " AND ", so the string is trimmed and the
            ' first "AND " is removed. For example, " AND C.FECHA_CIERRE IS NULL  AND C.TIPO='N' "
            ' becomes "C.FECHA_CIERRE IS NULL  AND C.TIPO='N' ". With no conditions at all the
            ' result stays "".
            f = f.TrimStart

            If f <> "" Then
                If f.Substring(0, 4).ToUpper = "AND " Then
                    f = f.Substring(4)
                End If
            End If

            Return f

        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

    Private Sub BCodArt_Click(sender As Object, e As EventArgs) Handles BCodArt.Click
        ' Fills TCodArt from an article picker limited to rows with CH_RECEPCION=1, showing code
        ' and name.
        Datos.Articulos.Seleccionar(TCodArt, True, "CH_RECEPCION=1", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub ContadoresMenuItem_Click(sender As Object, e As EventArgs) Handles ContadoresMenuItem.Click
        Datos.Contadores.Mostrar("AC")
    End Sub

    Private Sub NuevaFacutraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuevaFacutraToolStripMenuItem.Click
        Try
            ' Opens a new invoice screen prefilled with the third-party code currently in the
            ' filter box, which may be empty.
            Doc.Fra.PantallaNueva(True, TTercero.Text, "", Nothing)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub QuitarFechaDeCierreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitarFechaDeCierreToolStripMenuItem.Click
        Try

            ' The order code is taken from the header grid, so the action is refused on other
            ' tabs.
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If

            Dim CodPedido As String = CodPedidoActual()

            Dim Sql As String
            Sql = "SELECT FECHA_CIERRE FROM " & _TablaC & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)

            ' The date is cleared only when a row came back, its first value is a date and the
            ' user confirms. When no row is found, nothing happens and no message is shown.
            Dim Valores() As Object = _Sesion.Db.DimeValorCampos(Sql)
            If Valores IsNot Nothing Then
                If IsDate(Valores(0)) Then
                    If MsgBox("¿Está seguro de que desea quitar la fecha de cierre?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        _Sesion.Db.EjecutarSql("UPDATE " & _TablaC & " SET FECHA_CIERRE=NULL WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), False)
                        DarMensaje("OK")
                    End If
                Else
                    MsgBox("El documento no tiene fecha de cierre")
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Cancels every selected header row. Motivo is passed ByRef, so the reason typed for the first
    ''' cancelled document is reused for all the rest, and the user is asked only once. The counter
    ''' holds successful cancellations only. The message and refresh also run when nothing is
    ''' selected or the user says No, in which case the count is 0.
    ''' </summary>
    Private Sub AnularSeleccionMenuItem_Click(sender As Object, e As EventArgs) Handles AnularSeleccionMenuItem.Click
        Dim i As Integer
        Try

            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If


            Dim Motivo As String = ""
            Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
            If rows Is Nothing Then
                MsgBox("No hay selección")
            Else
                If MsgBox("¿Está seguro de que desea anular los documentos seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For Each RowId As String In rows
                        If RowId <> "" Then
                            If AnularPedidoCompra(RowId, Motivo) Then
                                i += 1
                            End If
                        End If
                    Next
                End If
            End If

            DarMensaje(i & " ANULADOS")
            RellenaLV()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the UPDATE reports a non-zero result. Each early exit leaves the
    ''' default False, which the caller's count relies on.
    ''' </summary>
    Private Function AnularPedidoCompra(ByVal CodPedido As String, Optional ByRef Motivo As String = "") As Boolean
        Try
            Dim sEstado As String = _ST.Core.Empresa.Docs.AlbC.DimeEstado(CodPedido, False)
            ' A conformed ('C') document can be cancelled only when AlbCConformAnulable is true
            ' and the user confirms. Clearing sEstado then lets it pass the check below.
            If sEstado = "C" Then
                If _ST.Core.ParametroConfiguracion("AlbCConformAnulable").A_Boolean = True Then
                    If MsgBox("Ojo! El albarán estaba conformado. ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        sEstado = ""
                    End If
                End If
            End If
            ' Only states 'P' and empty may be cancelled. Any other state shows a message for that
            ' document and returns False.
            If sEstado = "P" OrElse sEstado = "" Then
                'PODEMOS ANULAR
            Else
                MsgBox("No se pueden anular albaranes con estado:" & sEstado)
                Exit Function
            End If

            ' A reason is asked for only when none has been passed in. Single quotes become an
            ' acute accent before the text reaches the UPDATE, and an empty reply cancels this
            ' document.
            If Motivo = "" Then
                Motivo = InputBox("Motivo de la anulación:")
                Motivo = Motivo.Replace("'", "´")

                If Motivo = "" Then
                    DarMensaje("Cancelado")
                    Exit Function
                End If
            End If
            Dim Sql As String

            ' The reason goes on a new line after the existing observations, so the earlier text
            ' is kept.
            Dim Obs As String = Doc.AlbC.DimeValorCampo(CodPedido, "OBSERVACIONES")
            Obs &= vbCrLf & Motivo

            ' Records the current date from _ST.Core.DimeFecha, the current user and the extended
            ' observations in one UPDATE keyed on the order code.
            Sql = "UPDATE " & _TablaC & " SET FECHA_ANULACION=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha(False), True) & ",ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario) &
                ", OBSERVACIONES=" & _Sesion.Db.SQL.PonComillas(Obs) &
                " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
            If _Sesion.Db.EjecutarSql(Sql, False) <> 0 Then
                Return True
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds a readable summary of part of the active filter, one line per item, using the same
    ''' combo indexes and visibility checks as DimeFiltro. Date boxes are listed only when IsDate
    ''' accepts their text. Articles, series and several other codes are not included.
    ''' </summary>
    Private Function DimeInfo() As String
        Try

            Dim S As String = ""

            Select Case CoRecibido.SelectedIndex
                Case 0
                    S = "Pedidos pendientes" & vbCrLf
                Case 1
                    S = "Pedidos recibidos" & vbCrLf
                Case Else
            End Select

            If CoConformado.Visible AndAlso CoConformado.SelectedIndex = 0 Then
                S &= "Compras sin conformar" & vbCrLf
            ElseIf CoConformado.Visible AndAlso CoConformado.SelectedIndex = 1 Then
                S &= "Compras conformadas" & vbCrLf
            Else
            End If

            If FrLiq.Visible AndAlso CoFacturacion.SelectedIndex = 0 Then
                S &= "Compras sin facturar" & vbCrLf
            ElseIf FrLiq.Visible AndAlso CoFacturacion.SelectedIndex = 1 Then
                S &= "Compras facturadas" & vbCrLf
            Else
            End If

            If TFactura.Text <> "" Then S &= "Factura:" & TFactura.Text & vbCrLf

            If IsDate(TFecha_0.Text) Then S &= "Fecha entrega inicial: " & TFecha_0.Text & vbCrLf
            If IsDate(TFecha_1.Text) Then S &= "Fecha entrega final: " & TFecha_1.Text & vbCrLf
            If IsDate(TFecha_2.Text) Then S &= "Fecha cierre inicial: " & TFecha_2.Text & vbCrLf
            If IsDate(TFecha_3.Text) Then S &= "Fecha cierre final: " & TFecha_3.Text & vbCrLf

            If TTipo.Text <> "" Then S &= "Tipo clientes: " & TTipo.Text & " " & LTipo.Text & vbCrLf
            If TTercero.Text <> "" Then S &= "Cliente: " & TTercero.Text & vbCrLf
            If TCentro.Text <> "" Then S &= "Centro: " & TCentro.Text & vbCrLf

            If CoExportado.SelectedIndex = 0 Then
                S &= "Albaranes sin exportar" & vbCrLf
            ElseIf CoExportado.SelectedIndex = 1 Then
                S &= "Albaranes exportados" & vbCrLf
            End If

            Return S
        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function


    Private Sub EdCabeceraMenuItem_Click(sender As Object, e As EventArgs) Handles EdCabeceraMenuItem.Click
        EditarRegistro(0)
    End Sub

    ''' <summary>
    ''' Returns the key of the focused row in the grid of the selected tab: the header grid for tab
    ''' 0, the lines grid for tab 1.
    ''' </summary>
    Private Function CodPedidoActual() As String
        Try

            Select Case XtraTabControl1.SelectedTabPageIndex
                Case 0
                    Return Datos.Grid.Actual(_StrGrid, Nothing)
                Case 1
                    Return Datos.Grid.Actual(_StrGridLineas, Nothing)
                ' Any other tab shows a message and returns a fixed non-empty code. An exception
                ' returns a different fixed code.
                Case Else
                    MsgBox("???")
                    Return "99999"
            End Select

        Catch ex As Exception
            MostrarError(ex, "")
            Return "998888"
        End Try
    End Function
    Private Function EditarRegistro(ByVal Index As Integer) As Boolean
        Try
            ' Users STR and SYSTEM, in any letter case, pass straight through. Anyone else needs
            ' AlbCEditarRegistros to be non-zero.
            Select Case _ST.Usuario.ToUpper
                Case "STR", "SYSTEM"
                Case Else
                    Dim Param As String = "AlbCEditarRegistros"
                    If _ST.Core.ParametroConfiguracion(Param).A_Integer = 0 Then
                        MsgBox("Sólo el usuario STR tiene acceso a esta opción" & vbCrLf & Param)
                        Exit Function
                    End If
            End Select


            Dim CodPedido As String = CodPedidoActual()
            If CodPedido <> "" Then
                Dim F As New SW.FGrDatos
                ' Index picks the table: 0 header, 1 lines ordered by NUM_LINEA, 2 summary. Each
                ' opens every column of rows matching the current order code in an FGrDatos list.
                Select Case Index
                    Case 0
                        Dim Sql As String = "SELECT * FROM " & _TablaC & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                        F.MostrarLista(_Sesion.Db, Sql, "Cabecera", False, True, True, False, False, Nothing)
                    Case 1
                        Dim Sql As String = "SELECT * FROM " & _TablaL & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido) & " ORDER BY NUM_LINEA"
                        F.MostrarLista(_Sesion.Db, Sql, "Líneas", False, True, True, False, False, Nothing)
                    Case 2
                        Dim Sql As String = "SELECT * FROM " & _TablaR & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                        F.MostrarLista(_Sesion.Db, Sql, "Resumen", False, True, True, False, False, Nothing)
                End Select
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function


    Private Sub EdLineasMenuItem_Click(sender As Object, e As EventArgs) Handles EdLineasMenuItem.Click
        EditarRegistro(1)
    End Sub

    Private Sub EdResumenMenuItem_Click(sender As Object, e As EventArgs) Handles EdResumenMenuItem.Click
        EditarRegistro(2)
    End Sub


    Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BTercero.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub


    ''' <summary>
    ''' Shared by the toolbar button and the menu item. Tab 1 copies the lines grid, and every other
    ''' tab copies the header grid.
    ''' </summary>
    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click, CopiarListaMenuItem.Click
        Try
            Select Case XtraTabControl1.SelectedTabPageIndex
                Case 1
                    _StrGridLineas.Copiar(False, False)
                Case Else
                    _StrGrid.Copiar(False, False)
            End Select

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BFecha_0_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click
        MostrarCalendario(TFecha_0, "")
    End Sub

    Private Sub BFecha_1_Click(sender As Object, e As EventArgs) Handles BFecha_1.Click
        MostrarCalendario(TFecha_1, "")
    End Sub

    Private Sub BFecha_2_Click(sender As Object, e As EventArgs) Handles BFecha_2.Click
        MostrarCalendario(TFecha_2, "")
    End Sub

    Private Sub BFecha_3_Click(sender As Object, e As EventArgs) Handles BFecha_3.Click
        MostrarCalendario(TFecha_3, "")
    End Sub

    Private Sub ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Click
        ' Exports with fixed aliases "C" and "L" and the code "AC". The filter comes from the same
        ' DimeFiltro that drives the list.
        Dim ConsCab As String = DimeFiltro("C", "L", False, False, False, "T")
        ExportarAArchivoTexto("AC", ConsCab, "", 0)
    End Sub

    ''' <summary>
    ''' Deletes each selected non-empty header code through Doc.AlbC.Borrar with no confirmation
    ''' prompt, counting only calls that return True, then refreshes the list.
    ''' </summary>
    Private Sub BorrarSeleccionMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarSeleccionMenuItem.Click
        Dim i As Integer
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If

            Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
            If rows Is Nothing Then
                MsgBox("No hay selección")
            Else
                Dim CodPedido As String

                For Each CodPedido In rows
                    If CodPedido <> "" Then
                        If Doc.AlbC.Borrar(CodPedido, False) Then
                            i += 1
                        End If
                    End If
                Next
            End If

            DarMensaje(i & " BORRADOS")

            RellenaLV()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' After the user confirms, conforms each selected document, counting those where
    ''' Doc.AlbC.Conformar returns True. LInfo shows the running count while the loop runs.
    ''' </summary>
    Private Sub ConformarMenuItem_Click(sender As Object, e As EventArgs) Handles ConformarMenuItem.Click
        Dim i As Integer
        Try
            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If

            Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
            If rows Is Nothing Then
                MsgBox("No hay selección")
            Else
                If MsgBox("¿Desea conformar los albaranes seleccionados?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For Each CodPedido As String In rows
                        If CodPedido <> "" Then
                            If Doc.AlbC.Conformar(CodPedido) Then
                                i += 1
                                LInfo.Text = Format(i, "")
                            End If
                        End If
                    Next
                End If
            End If


            DarMensaje(i & " pedidos conformados")

            RellenaLV()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates each selected document through _ST.Core.Empresa.Docs.AlbC.Calcular and shows a
    ''' progress counter in LInfo. The label's earlier text is put back when the loop ends.
    ''' </summary>
    Private Sub RecalcularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RecalcularToolStripMenuItem.Click
        Dim Msg As String
        Dim i As Integer
        Try

            If XtraTabControl1.SelectedTabPageIndex <> 0 Then
                MsgBox("Realice esta operación seleccionando en las cabeceras")
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor
            Msg = LInfo.Text

            Dim rows() As String = Datos.Grid.Seleccion(_StrGrid)
            If rows Is Nothing Then
                MsgBox("No hay selección")
            Else
                For Each CodPedido As String In rows
                    If CodPedido <> "" Then
                        i += 1
                        LInfo.Text = Format(i, "")
                        _ST.Core.Empresa.Docs.AlbC.Calcular(CodPedido, 0, 0, False)
                    End If
                Next
            End If

            LInfo.Text = Msg

        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            ' The cursor is reset in Finally, so it returns to normal even when a recalculation
            ' throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Both currency radio buttons share this handler. Switching from one to the other raises
    ''' CheckedChanged on each, so the list is refilled twice.
    ''' </summary>
    Private Sub ODivisa_0_CheckedChanged(sender As Object, e As EventArgs) Handles ODivisa_0.CheckedChanged, ODivisa_1.CheckedChanged
        RellenaLV()
    End Sub

    Private Sub CoRecibido_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoRecibido.SelectedIndexChanged
        ' MostrarOpciones runs before RellenaLV, so any visibility it changes is already in place
        ' when DimeFiltro reads the Visible flags.
        MostrarOpciones()
        RellenaLV()
    End Sub

End Class
End Namespace
