Namespace StrTrazabilidad

    ' FTarifas' tool buttons: the lists, a new or
    ' edited price list (FTarifa), a new price of the list in view (FTarifasNuevaLinea), close.
    Partial Class FTarifas

        Private Sub TSB_TarifasLista_Click(sender As Object, e As EventArgs) Handles TSB_TarifasLista.Click
            RellenaLvTarifas()
        End Sub

        Private Sub TSB_PreciosLista_Click(sender As Object, e As EventArgs) Handles TSB_PreciosLista.Click
            RellenaLista()
        End Sub

        Private Sub TSB_TarifasNuevo_Click(sender As Object, e As EventArgs) Handles TSB_TarifasNuevo.Click
            If StrT.Datos.Tarifas.PantallaNueva() Then RellenaLvTarifas()
        End Sub

        Private Sub TSB_TarifasEditar_Click(sender As Object, e As EventArgs) Handles TSB_TarifasEditar.Click
            ' An empty code skips the editor, so nothing opens without a list in focus, and the
            ' grid is refilled only if the editor reports a change.
            Dim cTarifa As String = StrT.Datos.Grid.Actual(_StrGridTarifas)
            If cTarifa <> "" AndAlso StrT.Datos.Tarifas.PantallaEditar(cTarifa) Then RellenaLvTarifas()
        End Sub

        Private Sub TSB_PreciosNuevo_Click(sender As Object, e As EventArgs) Handles TSB_PreciosNuevo.Click
            ' The new price is prefilled with whatever list and article codes are typed in the
            ' filters, which may be empty.
            If StrT.Datos.Tarifas.PantallaNuevoPrecio(TTarifa.Text, TArticulo.Text) Then RellenaLista()
        End Sub

        Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_TarifaCerrar.Click, TSB_PreciosCerrar.Click, CerrarTarifasToolStripMenuItem.Click
            Close()
        End Sub

        ' Lista and Tarifa actual menus, the copy, delete and column buttons, and the price edits saved.
        Private Function FechaAltasBajas() As Date
            ' A valid date typed in TFecha wins; empty or unreadable text falls back to the core's
            ' working date, so withdrawals and new prices always get some date.
            If IsDate(TFecha.Text) Then Return CDate(TFecha.Text)
            Return _ST.Core.Fecha
        End Function

        Private Sub RehacerListaMenuItem_Click(sender As Object, e As EventArgs) Handles RehacerListaMenuItem.Click
            ' Index 1 is the prices tab; any other tab refills the grid of price lists.
            If TabC.SelectedIndex = 1 Then RellenaLista() Else RellenaLvTarifas()
        End Sub

        Private Sub CopiarListaMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarListaMenuItem.Click
            If TabC.SelectedIndex = 1 Then DataGr.CopiarListado() Else _StrGridTarifas.Copiar()
        End Sub

        Private Sub TSB_TarifasCopìar_Click(sender As Object, e As EventArgs) Handles TSB_TarifasCopìar.Click
            _StrGridTarifas.Copiar()
        End Sub

        Private Sub TSB_PreciosCopiar_Click(sender As Object, e As EventArgs) Handles TSB_PreciosCopiar.Click
            DataGr.CopiarListado()
        End Sub

        Private Sub TSB_TarifasBorrar_Click(sender As Object, e As EventArgs) Handles TSB_TarifasBorrar.Click
            Dim cTarifa As String = StrT.Datos.Grid.Actual(_StrGridTarifas)
            If cTarifa <> "" AndAlso StrT.Datos.Tarifas.Borrar(cTarifa) Then RellenaLvTarifas()
        End Sub

        Private Sub BTarifa_Click(sender As Object, e As EventArgs) Handles BTarifa.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifa, True)
        End Sub

        Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
            StrT.Datos.Articulos.Seleccionar(TArticulo, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
        End Sub

        Private Sub IncrementosDeTarifasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncrementosDeTarifasToolStripMenuItem.Click
            StrT.Datos.Tarifas.PantallaIncrementos(TFecha.Text)
        End Sub

        Private Sub RecalcularTarifasMenuItem_Click(sender As Object, e As EventArgs) Handles RecalcularTarifasMenuItem.Click
            ' With True, the user may edit the ';'-separated lists; cancelling the box or leaving
            ' it empty returns "" and nothing is recalculated.
            Dim Tarifas As String = DimeTarifas(True)
            If Tarifas = "" Then Exit Sub
            Dim FLog As New SW.FListaMensajes
            ' FechaAltasBajas is passed for both date arguments, so both take the typed date or
            ' the core date.
            If StrT.Datos.Tarifas.Recalcular(Tarifas, FechaAltasBajas, FechaAltasBajas, FLog, True) Then RellenaLista()
        End Sub

        Private Sub ListadoDeTarifaVigenteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadoDeTarifaVigenteToolStripMenuItem.Click
            StrT.Datos.Tarifas.ListaPreciosVigentes(TTarifa.Text, TFecha.Text)
        End Sub

        Private Sub HistóricoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistóricoToolStripMenuItem.Click, HistóricoEnTablaDeBackupToolStripMenuItem.Click
            ' Both history items share this handler; only the backup-table item makes the third
            ' argument True.
            StrT.Datos.Tarifas.VerHistorico(TTarifa.Text, TArticulo.Text, sender Is HistóricoEnTablaDeBackupToolStripMenuItem)
        End Sub

        Private Sub LimpiarTablaDeTarifasMenuItem_Click(sender As Object, e As EventArgs) Handles LimpiarTablaDeTarifasMenuItem.Click
            If StrT.Datos.Tarifas.LimpiarTabla() Then RellenaLista()
        End Sub

        Private Sub CopiarTarifaActualSobreOtraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiarTarifaActualSobreOtraToolStripMenuItem.Click
            StrT.Datos.Tarifas.CopiarPrecios(TTarifa.Text, "")
        End Sub

        Private Sub TSB_Ver_Click(sender As Object, e As EventArgs) Handles TSB_VerFechaAlta.Click, TSB_VerFechaBaja.Click, TSB_VerUsuario.Click, TSB_VerOrden.Click, TSB_VerOrdenImpr.Click, TSB_VerOperacion.Click
            ' When the grid has no more columns than the _ColObs index, the prices list has not
            ' been laid out and the column indices below could be out of range, so nothing is
            ' toggled.
            If DataGr.StrGr.ColumnCount <= _ColObs Then Exit Sub
            DataGr.StrGr.Columns(_ColFechaAlta).Visible = TSB_VerFechaAlta.Checked
            DataGr.StrGr.Columns(_ColFechaBaja).Visible = TSB_VerFechaBaja.Checked
            DataGr.StrGr.Columns(_ColUsuario).Visible = TSB_VerUsuario.Checked
            ' The creation date has no button of its own; it is shown and hidden together with the
            ' user column.
            DataGr.StrGr.Columns(_ColFechaCrea).Visible = TSB_VerUsuario.Checked
            DataGr.StrGr.Columns(_ColOrden).Visible = TSB_VerOrden.Checked
            DataGr.StrGr.Columns(_ColOrdenImpr).Visible = TSB_VerOrdenImpr.Checked
            DataGr.StrGr.Columns(_ColOperacion).Visible = TSB_VerOperacion.Checked
        End Sub

        Private Sub TSB_PreciosBorrar_Click(sender As Object, e As EventArgs) Handles TSB_PreciosBorrar.Click
            Try
                ' Only a profile holding TARIFAS_EDITAR may withdraw prices, and a withdrawal sets
                ' FECHA_BAJA instead of deleting the row.
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR", True) Then
                    If DataGr.StrGr.SelectedRows.Count > 0 Then
                        If MsgBox("¿Está seguro de que desea dar de baja las filas seleccionadas?", vbYesNo) = vbYes Then
                            Dim regs As Integer
                            For Each sRow As DataGridViewRow In DataGr.StrGr.SelectedRows
                                Dim cCondi As String = CondiFila(sRow.Index)
                                ' Each selected row is updated through its own condition; a row
                                ' lacking a list or article code gives "" and is skipped, and regs
                                ' counts only updates that touched a record, so three rows
                                ' selected with one lacking its article report "2 precios
                                ' actualizados".
                                If cCondi <> "" AndAlso _Sesion.Db.EjecutarSqlParametros("UPDATE TB_TARIFA_LIN SET FECHA_BAJA={0} WHERE " & cCondi, {FechaAltasBajas()}) > 0 Then regs += 1
                            Next
                            MsgBox(regs & " precios actualizados")
                            RellenaLista()
                        End If
                    Else
                        MsgBox("No hay filas seleccionadas")
                    End If
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>Saves what the edit menu opened: new prices (kept as history by ActualizaPrecio), print orders, operations.</summary>
        Private Sub TSB_GrabarCambios_Click(sender As Object, e As EventArgs) Handles TSB_GrabarCambios.Click
            Try
                DataGr.TerminarEdicion()
                For Each r As DataGridViewRow In DataGr.StrGr.Rows
                    Dim cCondi As String = CondiFila(r.Index)
                    ' The grid's blank new row and rows without a list or article code cannot be
                    ' located in TB_TARIFA_LIN, so they are skipped.
                    If r.IsNewRow OrElse cCondi = "" Then Continue For
                    If _EditandoOrdenImpr Then _Sesion.Db.EjecutarSqlParametros("UPDATE TB_TARIFA_LIN SET ORDEN_IMPR={0} WHERE " & cCondi, {SL.__DB.__A_Integer(r.Cells(_ColOrdenImpr).Value)})
                    ' An empty operation cell is stored as NULL rather than as an empty string.
                    If _EditandoOperaciones Then _Sesion.Db.EjecutarSqlParametros("UPDATE TB_TARIFA_LIN SET OPERACION={0} WHERE " & cCondi, {If(r.Cells(_ColOperacion).Value & "" = "", DBNull.Value, r.Cells(_ColOperacion).Value & "")})
                    ' PRECIO_ED starts as a copy of PRECIO when RellenaLista loads, so only rows
                    ' whose edited price differs reach ActualizaPrecio: a price loaded as 4.20 and
                    ' typed as 4.35 is saved, and untouched rows write nothing.
                    If _EditandoPrecios AndAlso r.Cells(_ColPrecioEd).Value & "" <> r.Cells(_ColPrecio).Value & "" Then
                        StrT.Datos.Tarifas.ActualizaPrecio(r.Cells(_ColTarifa).Value & "", r.Cells(_ColArticulo).Value & "", SL.__DB.__A_Integer(r.Cells(_ColOrden).Value),
                                                           SL.__DB.__A_Double(r.Cells(_ColPrecioEd).Value), TContrato.Text, TObservacion.Text, FechaAltasBajas)
                    End If
                Next
                ' The three edit modes end together only after every row has been written; the
                ' reload then shows the stored PRECIO and a fresh PRECIO_ED copy of it.
                _EditandoPrecios = False : _EditandoOperaciones = False : _EditandoOrdenImpr = False
                RellenaLista()
                ColocarColumnaEditar()
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

    End Class

End Namespace
