' Maintains routes and the visiting order of terceros, or of their centros, along each route. On
' load a generic master editor for the route master is built into TabRutas; the order tab lists
' rows from either the terceros table or the centros table, chosen by two toolbar toggles kept
' mutually exclusive, and filtered by the route code in TST_Ruta. Moving a row, changing its route
' and renumbering a route each write UPDATE statements directly and then reload the list through
' RellenaLvOrden, so the grid shows the stored state after every change. The toggle decides both
' the table and the key columns, so the column positions read from the selected row depend on it.
Imports SW
Namespace StrTrazabilidad
Public Class FRutas
    Dim _UltimaSql As String
    ''' <summary>
    ''' Generic master editor over the route master; it is created in FRutas_Load and later queried
    ''' by DimeRutaActual.
    ''' </summary>
    Private _FMaestroRutas As NorsaNia.FMaestro
    ''' <summary>
    ''' F5 reloads the list only while the order tab (index 1) is active; other keys and tabs do
    ''' nothing, and any exception is dropped without a message, unlike the other handlers.
    ''' </summary>
    Private Sub FRutas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    Select Case TabC.SelectedIndex
                        Case 1 'Orden de ruta
                            RellenaLvOrden()
                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FRutas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            _FMaestroRutas = New NorsaNia.FMaestro(CType(_ST.Core.Empresa.Rutas, NorsaNia.__Maestro), "")
            _FMaestroRutas.GeneraControles(TabRutas, Nothing, Nothing, Nothing, True)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the code selected in the route master editor; NoAvisarFallo is inverted and passed
    ''' as the first argument of DimeCodigoSeleccionado. On an exception it shows the error and
    ''' returns an empty string.
    ''' </summary>
    Private Function DimeRutaActual(Optional ByVal NoAvisarFallo As Boolean = False) As String
        Try
            Return _FMaestroRutas.DimeCodigoSeleccionado(Not NoAvisarFallo, 0)
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

#Region "TAB Orden de Ruta"
    Private Sub TSB_OrdenRehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_OrdenRehacerLista.Click
        RellenaLvOrden()
    End Sub
    Private Sub TSB_OrdenCopiar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_OrdenCopiar.Click
        Form.Control.LV.Copiar(LVOrden, True, False)
    End Sub
    ''' <summary>
    ''' Rebuilds LVOrden from the table chosen by the toggle, filtered by TST_Ruta. The other
    ''' handlers read the selected row by column position, so the column list built here fixes those
    ''' positions.
    ''' </summary>
    Private Function RellenaLvOrden() As Boolean
        Try
            Dim Ruta As String = TST_Ruta.Text
            LVOrden.Items.Clear()
            Dim NombreTabla As String
            Dim CamposId As String
            If TSB_OrdenTerceros.Checked Then
                NombreTabla = _ST.Core.Empresa.TablaTerceros
                CamposId = "COD_TERCERO"
            Else
                NombreTabla = _ST.Core.Empresa.TablaCentros
                CamposId = "COD_TERCERO,COD_CENTRO,COD_TIPO"
            End If
            ' Terceros rows give COD_TERCERO then RUTA at column 1; centros rows give COD_TERCERO,
            ' COD_CENTRO at 1, COD_TIPO at 2 and RUTA at 3, matching the SubItems indexes used in
            ' TSB_CambiarOrden and TSB_CambiarRuta.
            CamposId = CamposId & ",RUTA,ORDEN_RUTA,NOMBRE,SIGLA,DIRECCION,POBLACION,PROVINCIA,CDPOSTAL"
            Dim sql As String = "SELECT " & CamposId & " FROM " & NombreTabla & " "
            ' Both "*" and an empty box list every route; any other text, such as R1, adds a WHERE
            ' on that route code as returned by PonComillas.
            If Ruta <> "*" And Ruta <> "" Then
                sql &= " WHERE RUTA=" & _Sesion.Db.SQL.PonComillas(Ruta)
            End If
            ' COD_TERCERO breaks ties between rows that share the same order number.
            sql &= " ORDER BY RUTA,ORDEN_RUTA,COD_TERCERO"
            _Sesion.Db.LV_Rellenar(LVOrden, sql, Nothing, Nothing, True, 0, True, False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function
    Private Sub LVRutas_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Passes True so no warning is requested when nothing is selected.
            TST_Ruta.Text = DimeRutaActual(True)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_OrdenTerceros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_OrdenTerceros.Click
        ' Keeps the two toggles opposite; columns are cleared as well because the two queries
        ' return different column sets.
        TSB_OrdenCentros.Checked = Not TSB_OrdenTerceros.Checked
        LVOrden.Items.Clear()
        LVOrden.Columns.Clear()
        RellenaLvOrden()
    End Sub
    Private Sub TSB_OrdenCentros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_OrdenCentros.Click
        TSB_OrdenTerceros.Checked = Not TSB_OrdenCentros.Checked
        LVOrden.Items.Clear()
        LVOrden.Columns.Clear()
        RellenaLvOrden()
    End Sub

    ''' <summary>
    ''' Moves the selected row to a typed position in its route. With A=1, B=2, C=3 and A moved to
    ''' 3, C shifts to 4 and A is set to 3, giving B=2, A=3, C=4; gaps like the missing 1 remain
    ''' until TSB_Reordenar renumbers the route.
    ''' </summary>
    Private Sub TSB_CambiarOrden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_CambiarOrden.Click
        Try
            Dim CodTercero As String = Form.Control.LV.SeleccionId(LVOrden, True)
            If CodTercero = "" Then Exit Sub
            Dim CodRuta As String
            Dim CodCentro As String = ""
            Dim CodTipo As String = ""
            If TSB_OrdenTerceros.Checked Then
                CodRuta = LVOrden.SelectedItems.Item(0).SubItems(1).Text
            Else
                CodCentro = LVOrden.SelectedItems.Item(0).SubItems(1).Text
                CodTipo = LVOrden.SelectedItems.Item(0).SubItems(2).Text
                CodRuta = LVOrden.SelectedItems.Item(0).SubItems(3).Text
            End If
            ' Without a route there is no sequence to insert into, so the move is refused.
            If CodRuta = "" Then MsgBox("El tercero no tiene ruta asignada") : Exit Sub
            Dim Orden As String = ""
            If Util.StrInputBox("Orden:", Orden, True, False, "", False, False, False, False) Then
                ' Non-numeric input makes CInt throw, which the Catch below reports.
                Dim OrdenV As Integer = CInt(Orden)
                Dim sql As String
                If TSB_OrdenTerceros.Checked Then
                    'Empujo los posteriores si existe
                    sql = "UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET ORDEN_RUTA=ORDEN_RUTA+1 WHERE RUTA=" & _Sesion.Db.SQL.PonComillas(CodRuta) &
                        " AND ORDEN_RUTA>=" & OrdenV
                    ' The shift must run before the row is set: in the other order, a row already
                    ' placed at OrdenV would be bumped as well.
                    _Sesion.Db.EjecutarSQL(sql, False)

                    'Cambio
                    sql = "UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET ORDEN_RUTA=" & OrdenV &
                        " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                    _Sesion.Db.EjecutarSQL(sql, False)

                Else
                    'Empujo los posteriores si existe
                    sql = "UPDATE " & _ST.Core.Empresa.TablaCentros & " SET ORDEN_RUTA=ORDEN_RUTA+1 WHERE RUTA=" & _Sesion.Db.SQL.PonComillas(CodRuta) &
                        " AND ORDEN_RUTA>=" & OrdenV
                    _Sesion.Db.EjecutarSQL(sql, False)

                    'Cambio
                    sql = "UPDATE " & _ST.Core.Empresa.TablaCentros & " SET ORDEN_RUTA=" & OrdenV & _
                        " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) &
                        " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro) &
                        " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(CodTipo)
                    _Sesion.Db.EjecutarSQL(sql, False)
                End If
                RellenaLvOrden()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Assigns the selected row to a route picked from the route selection screen. ORDEN_RUTA is
    ''' left untouched, so the row keeps its old number inside the new route and may share it with
    ''' another row there.
    ''' </summary>
    Private Sub TSB_CambiarRuta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_CambiarRuta.Click
        Try
            Dim CodTercero As String = Form.Control.LV.SeleccionId(LVOrden, True)
            If CodTercero = "" Then Exit Sub
            Dim CodRuta As String = _ST.Core.Empresa.Rutas.WinPantallaSeleccionar("{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, "")
            If CodRuta = "" Then Exit Sub
            Dim sql As String
            Dim CodCentro As String = ""
            Dim CodTipo As String = ""
            If TSB_OrdenTerceros.Checked Then
                sql = "UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET RUTA=" & _Sesion.Db.SQL.PonComillas(CodRuta) &
                    " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
            Else : CodCentro = LVOrden.SelectedItems.Item(0).SubItems(1).Text
                CodTipo = LVOrden.SelectedItems.Item(0).SubItems(2).Text
                sql = "UPDATE " & _ST.Core.Empresa.TablaCentros & " SET RUTA=" & _Sesion.Db.SQL.PonComillas(CodRuta) &
                    " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) &
                    " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro) &
                    " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(CodTipo)
            End If
            _Sesion.Db.EjecutarSQL(sql, False)
            RellenaLvOrden()
            LVOrden.Focus()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers every row of the route in TST_Ruta as 1, 2, 3… following the current order. For
    ''' example, orders 2, 5, 5 become 1, 2, 3, with the tied rows ordered by COD_TERCERO.
    ''' </summary>
    Private Sub TSB_Reordenar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Reordenar.Click
        Try
            Dim Ruta As String = TST_Ruta.Text
            ' Unlike RellenaLvOrden, "*" gets no special meaning here and is used as a literal
            ' route code.
            If Ruta = "" Then
                MsgBox("Debe indicar la ruta")
                Exit Sub
            End If
            Dim sql As String
            If TSB_OrdenTerceros.Checked Then
                sql = "SELECT COD_TERCERO,RUTA,ORDEN_RUTA FROM " & _ST.Core.Empresa.TablaTerceros
            Else
                sql = "SELECT COD_TERCERO,COD_CENTRO,COD_TIPO,RUTA,ORDEN_RUTA FROM " & _ST.Core.Empresa.TablaCentros
            End If
            sql &= " WHERE RUTA=" & _Sesion.Db.SQL.PonComillas(Ruta)
            sql &= " ORDER BY RUTA,ORDEN_RUTA,COD_TERCERO"
            Dim DTDatos As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
            ' A route with no rows leaves nothing to renumber and the list is not reloaded.
            If DTDatos Is Nothing OrElse DTDatos.Rows.Count = 0 Then Exit Sub
            Dim orden As Integer = 0
            For Each dr As DataRow In DTDatos.Rows
                orden += 1
                Dim CodTercero As String = dr.Item("COD_TERCERO").ToString
                If TSB_OrdenTerceros.Checked Then
                    sql = "UPDATE " & _ST.Core.Empresa.TablaTerceros & " SET ORDEN_RUTA=" & orden &
                        " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                Else
                    Dim CodCentro As String = dr.Item("COD_CENTRO").ToString
                    Dim CodTipo As String = dr.Item("COD_TIPO").ToString
                    sql = "UPDATE " & _ST.Core.Empresa.TablaCentros & " SET ORDEN_RUTA=" & orden &
                        " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) &
                        " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro) &
                        " AND COD_TIPO=" & _Sesion.Db.SQL.PonComillas(CodTipo)
                End If
                ' Each row is updated by its own statement, keyed the same way as in
                ' TSB_CambiarOrden.
                _Sesion.Db.EjecutarSQL(sql, False)
            Next
            RellenaLvOrden()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_OrdenCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_OrdenCerrar.Click
        Me.Close()
    End Sub
#End Region

    Private Sub TSB_Vehiculos_Click(sender As Object, e As EventArgs) Handles TSB_Vehiculos.Click
        ' Opens the vehicle master with the parent form as its owner.
        _ST.Core.Empresa.Vehiculos.WinPantallaMaestro(Me.ParentForm, "")
    End Sub
End Class
End Namespace
