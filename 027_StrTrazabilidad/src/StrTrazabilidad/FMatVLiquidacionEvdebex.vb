' A two-tab Windows form for browsing and maintaining settlement types and their detail lines. The
' first tab's list is loaded from MV_TiposLiquidacion on open, on F5 and on its refresh button. It
' is reloaded whenever a new, edit or delete screen from StrT.Doc.MatV.Liquidacion.Tipos returns
' True. The detail list is only filled on demand, filtered by the type in TTipo and, optionally,
' by the invoice kind picked in CoTipoFra. Most handlers catch exceptions and show them through
' SW.Util.MostrarError instead of letting them escape.
Namespace StrTrazabilidad
Public Class FMatVLiquidacionEvdebex
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close
    End Sub

    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        'Cabecera
        RellenaLV
    End Sub

    ''' <summary>
    ''' Reloads the types list with every row, ordered by Tipo, and returns True; on an exception
    ''' the error is shown and the function falls through to VB's default return of False.
    ''' </summary>
    Private Function RellenaLV() As Boolean

        Try
            '---------------------------------------------------------------------------------------------------------
            Dim SQL As String = "SELECT * FROM MV_TiposLiquidacion ORDER BY Tipo"

            _Sesion.Db.LV_Rellenar(LV, SQL, Nothing, Nothing, True, 0, True, False)
            '---------------------------------------------------------------------------------------------------------
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function RellenaLVDetalle() As Boolean

        Try
            '---------------------------------------------------------------------------------------------------------
            Dim SQL As String = "SELECT * FROM MV_LiquidacionLinea"
            ' The type always filters the query, quoted through PonComillas, so the detail tab
            ' shows lines of one type at a time.
            SQL += " WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(TTipo.Text)
            Dim Texto As String = CoTipoFra.Text
            If Texto <> "" Then
                ' Only the first character of the combo text is sent as TipoFra, e.g. "Cueros"
                ' becomes "C" and "Subproductos" becomes "S"; choosing the blank item leaves Texto
                ' empty and skips this filter, listing every invoice kind for the type.
                Texto = Texto.Substring(0, 1).Trim
                SQL += " AND TipoFra=" & _Sesion.Db.SQL.PonComillas( Texto )
            End If
            ' Sorting by TipoFra, then Orden, groups lines by invoice kind in their configured
            ' order, with Codigo breaking ties.
            SQL += " ORDER BY Tipo,TipoFra,Orden,Codigo"
            '---------------------------------------------------------------------------------------------------------
            _Sesion.Db.LV_Rellenar(LVDetalle, SQL, Nothing, Nothing, True, 0, True, False)
            '---------------------------------------------------------------------------------------------------------
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Copiar_Click(sender As Object, e As EventArgs) Handles TSB_Copiar.Click
        SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        SW.Form.Control.LV.Imprimir(LV, "Tipos de liquidación", "", "", Nothing)
    End Sub

    Private Sub TSB_Nuevo_Click(sender As Object, e As EventArgs) Handles TSB_Nuevo.Click
        ' The list is reloaded only when the new-type screen reports True, so a cancelled screen
        ' leaves it untouched.
        If StrT.Doc.MatV.Liquidacion.Tipos.PantallaNuevo Then RellenaLV ()
    End Sub

    Private Sub TSB_Editar_Click(sender As Object, e As EventArgs) Handles TSB_Editar.Click
        Try

            ' An empty id from SeleccionId skips the edit entirely, so nothing opens without a
            ' selected row.
            Dim Tipo As String = SW.Form.Control.LV.SeleccionId(LV, True)
            If Tipo <> "" Then
                If StrT.Doc.MatV.Liquidacion.Tipos.PantallaEditar( Tipo ) Then
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Borrar_Click(sender As Object, e As EventArgs) Handles TSB_Borrar.Click
        Try

            Dim Tipo As String = SW.Form.Control.LV.SeleccionId(LV, True)
            If Tipo <> "" Then
                If StrT.Doc.MatV.Liquidacion.Tipos.Borrar(Tipo) Then
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' F5 refreshes only the list on the active tab: index 0 reloads types, index 1 reloads detail
    ''' lines; other tabs and keys do nothing.
    ''' </summary>
    Private Sub FMatVLiquidacionEvdebex_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Select Case Me.TabC.SelectedIndex
                        Case 0
                            RellenaLV()
                        Case 1
                            RellenaLVDetalle()
                    End Select
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FMatVLiquidacionEvdebex_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' These labels' first letters are the TipoFra codes RellenaLVDetalle filters on; the
            ' trailing blank item lets the user remove that filter. Only the types list is loaded
            ' at start.
            CoTipoFra.Items.Add("Matanza")
            CoTipoFra.Items.Add("Cueros")
            CoTipoFra.Items.Add("Subproductos")
            CoTipoFra.Items.Add("")
            Me.RellenaLV()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_RehacerListaDetalle_Click(sender As Object, e As EventArgs) Handles TSB_RehacerListaDetalle.Click
        RellenaLVDetalle()
    End Sub

    Private Sub TSB_CopiarListaDetalle_Click(sender As Object, e As EventArgs) Handles TSB_CopiarListaDetalle.Click
        SW.Form.Control.LV.Copiar(LVDetalle, True, False)
    End Sub

    Private Sub TSB_ImprimirListaDetalle_Click(sender As Object, e As EventArgs) Handles TSB_ImprimirListaDetalle.Click
        SW.Form.Control.LV.Imprimir(LVDetalle, "Detalle de liquidación", "", "", Nothing)
    End Sub

    Private Sub BTipo_Click(sender As Object, e As EventArgs) Handles BTipo.Click
        ' Picking a type here only fills TTipo; the detail list is not refreshed until the user
        ' presses its refresh button or F5.
        StrT.Doc.MatV.Liquidacion.Tipos.Seleccionar(TTipo, False, "")
    End Sub

    Private Sub TSB_DetalleNuevo_Click(sender As Object, e As EventArgs) Handles TSB_DetalleNuevo.Click
        ' The new line is created for whatever type is currently in TTipo.
        If StrT.Doc.MatV.Liquidacion.Tipos.PantallaNuevaLinea( TTipo.Text ) Then RellenaLVDetalle ()
    End Sub

    Private Sub TSB_DetalleEditar_Click(sender As Object, e As EventArgs) Handles TSB_DetalleEditar.Click
        Try

            Dim Codigo As String = SW.Form.Control.LV.SeleccionId(LVDetalle, True)
            If Codigo <> "" Then
                ' TipoFra is read from the second column of the first selected row and passed
                ' together with Codigo, since both are handed to the edit screen.
                Dim TipoFra As String = LVDetalle.SelectedItems(0).SubItems(1).Text
                If StrT.Doc.MatV.Liquidacion.Tipos.PantallaEditarLinea(Codigo, TipoFra ) Then
                    RellenaLVDetalle()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_DetalleBorrar_Click(sender As Object, e As EventArgs) Handles TSB_DetalleBorrar.Click
        Try

            Dim Codigo As String = SW.Form.Control.LV.SeleccionId(LVDetalle, True)

            If Codigo <> "" Then
                ' As with editing, the delete needs both Codigo and TipoFra, and the detail list
                ' is reloaded only when BorrarLinea returns True.
                Dim TipoFra As String = LVDetalle.SelectedItems(0).SubItems(1).Text
                If StrT.Doc.MatV.Liquidacion.Tipos.BorrarLinea( Codigo, TipoFra ) Then
                    RellenaLVDetalle()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub


End Class
End Namespace
