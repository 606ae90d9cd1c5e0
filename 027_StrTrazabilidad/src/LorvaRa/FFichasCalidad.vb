' Shows the quality records stored in TB_CALIDAD in LV, sorted by CODIGO, and the lines from
' TB_CALIDAD_LIN that belong to the record selected there in LVLin. A selection change in LV calls
' RellenaLineas, so LVLin follows the selected record. Toolbar buttons create, edit and delete
' records and lines, and after each change the affected list is reloaded from the database. Both
' delete actions are limited to the users STR and SYSTEM and ask for confirmation first. A line is
' identified by its CODIGO together with the CONCEPTO shown in the second column of LVLin.
Namespace LorvaRa
Public Class FFichasCalidad

    Private Sub FFichasCalidad_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' F5 reloads the record list, the same as the refresh button.
                Case Keys.F5
                    RellenaLV()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FFichasCalidad_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        '+++
        Try
            ' Only LV is filled on load; LVLin is filled later through LV_SelectedIndexChanged
            ' once a row is selected.
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads LV with every TB_CALIDAD row ordered by CODIGO and returns True. On an error it
    ''' shows the message and returns the default Boolean, False.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        '+++
        'Rellena la ListView
        Try
            Dim Sql As String = "SELECT * FROM TB_CALIDAD"
            Sql += " ORDER BY CODIGO"
            _Sesion.Db.LV_Rellenar(LV, Sql, Nothing, Nothing, True, 0, True, False)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_RehacerLista_Click(sender As System.Object, e As System.EventArgs) Handles TSB_RehacerLista.Click
        RellenaLV()
    End Sub

    Private Sub TSB_FichaNueva_Click(sender As System.Object, e As System.EventArgs) Handles TSB_FichaNueva.Click
        '+++
        If StrT.Datos.FichasCalidad.MostrarPantallaNueva() Then
            RellenaLV()
        End If
    End Sub
    Private Sub TSB_FichaEditar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_FichaEditar.Click
        '+++
        Try
            'Selecciona el Id
            Dim SelId As String
            ' With no selection the id is empty and the handler exits before building any query.
            SelId = SW.Form.Control.LV.SeleccionId(LV, True)
            If SelId <> "" Then
            Else
                Exit Sub
            End If
            Dim F As New SW.FEdRegistro
            Dim Sql As String
            ' Filtering on the selected CODIGO makes the editor load just that record.
            Sql = "SELECT * FROM TB_CALIDAD WHERE CODIGO=" + _Sesion.Db.SQL.PonComillas(SelId)
            F.EditarRegistro(_Sesion.Db, Sql, "EDITAR REGISTRO", Nothing)
            '
            RellenaLV()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_FichaBorrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_FichaBorrar.Click
        '+++
        Dim PuedeBorrar As Boolean
        Try
            'Selecciona el INDICE
            Dim SelId As String
            SelId = SW.Form.Control.LV.SeleccionId(LV, True)
            If SelId <> "" Then
            Else
                Exit Sub
            End If
            'Verifica que el usuario sea administrador para dejarle borrar
            Select Case _ST.Usuario
                Case "STR", "SYSTEM"
                    PuedeBorrar = True
                Case Else
                    PuedeBorrar = False
            End Select
            If PuedeBorrar = False Then
                MsgBox("Para borrar estos datos debe entrar como usuario STR")
            End If
            If PuedeBorrar Then
                'Borra si el botón es YES
                Dim Resp As MsgBoxResult
                ' The DELETE runs only when the user answers Yes.
                Resp = MsgBox("¿Está seguro de que desea borrar la ficha?", vbYesNo)
                If Resp = vbYes Then
                    Dim Sql As String
                    'Borra la ficha
                    Sql = "DELETE FROM TB_CALIDAD WHERE CODIGO=" + _Sesion.Db.SQL.PonComillas(SelId)
                    _Sesion.Db.EjecutarSql(Sql, False)
                    'Rellena el listview
                    RellenaLV()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cerrar.Click
        '+++
        Me.Close()
    End Sub
    Private Sub TSB_Conceptos_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Conceptos.Click
        '+++
        StrT.Datos.FichasCalidad.MostrarPantallaConceptos(Nothing)
        RellenaLV()
    End Sub

    ''' <summary>
    ''' Fills LVLin with the TB_CALIDAD_LIN rows whose CODIGO equals Codigo and returns True. An
    ''' empty Codigo clears LVLin without querying.
    ''' </summary>
    Private Function RellenaLineas(Codigo As String) As Boolean
        '+++
        Try
            If Codigo = "" Then
                LVLin.Items.Clear()
                ' Exit Try skips the query and the Return, so the function returns False in this
                ' case.
                Exit Try
            End If
            Dim Sql As String
            Sql = "SELECT * FROM TB_CALIDAD_LIN"
            Sql += " WHERE CODIGO=" + _Sesion.Db.SQL.PonComillas(Codigo)
            _Sesion.Db.LV_Rellenar(LVLin, Sql, Nothing, Nothing, True, 0, True, False)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_LineaNueva_Click(sender As System.Object, e As System.EventArgs) Handles TSB_LineaNueva.Click
        '+++
        Try
            'Selecciona el Id
            Dim SelId As String
            ' The new line is attached to the record selected in LV, not to a row of LVLin.
            SelId = SW.Form.Control.LV.SeleccionId(LV, True)
            If SelId <> "" Then
            Else
                Exit Sub
            End If
            Dim Sql As String
            Sql = "SELECT * FROM TB_CALIDAD_LIN"
            Dim F As New SW.FEdRegistro
            ' Presetting CODIGO links the new line to the selected record before NuevoRegistro
            ' opens the editor.
            F.AsignaValorPorDefecto("CODIGO", SelId)
            F.NuevoRegistro(_Sesion.Db, Sql, "", Nothing)
            '
            RellenaLineas(SelId)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_LineaEditar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_LineaEditar.Click
        '+++
        Try
            'Selecciona el Id
            Dim SelId As String
            ' Here the id of the selected line row is used as the CODIGO value in the WHERE
            ' clause.
            SelId = SW.Form.Control.LV.SeleccionId(LVLin, True)
            If SelId <> "" Then
            Else
                Exit Sub
            End If
            '
            Dim ConceptoLin As String
            ' Column index 1 of the first selected item holds the concept. With CODIGO A1 and
            ' concept PH, the query keeps only the line where CODIGO is A1 and CONCEPTO is PH.
            ConceptoLin = LVLin.SelectedItems(0).SubItems(1).Text
            '
            Dim Sql As String
            Sql = "SELECT * FROM TB_CALIDAD_LIN"
            Sql += " WHERE CODIGO=" + _Sesion.Db.SQL.PonComillas(SelId)
            Sql += " AND CONCEPTO=" + _Sesion.Db.SQL.PonComillas(ConceptoLin)
            Dim F As New SW.FEdRegistro
            F.EditarRegistro(_Sesion.Db, Sql, "", Nothing)
            '
            RellenaLineas(SelId)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_LineaBorrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_LineaBorrar.Click
        '+++
        Try
            'Selecciona el Id
            Dim SelId As String
            SelId = SW.Form.Control.LV.SeleccionId(LVLin, True)
            If SelId <> "" Then
            Else
                Exit Sub
            End If
            ' The same user rule as record deletion, but other users leave the handler at once.
            Select Case _ST.Usuario
                Case "STR", "SYSTEM"
                Case Else
                    MsgBox("Sólo puede realizar esta operación el usuario STR")
                    Exit Sub
            End Select
            Dim Resp As MsgBoxResult
            Resp = MsgBox("¿Está seguro de que desea borrar la línea seleccionada?", vbYesNo)
            If Resp = vbYes Then
            Else
                Exit Sub
            End If
            Dim ConceptoLin As String
            ' The concept is read after confirmation from the item that is still selected.
            ConceptoLin = LVLin.SelectedItems(0).SubItems(1).Text
            '
            Dim Sql As String
            Sql = "DELETE FROM TB_CALIDAD_LIN"
            Sql += " WHERE CODIGO=" + _Sesion.Db.SQL.PonComillas(SelId)
            Sql += " AND CONCEPTO=" + _Sesion.Db.SQL.PonComillas(ConceptoLin)
            ' Removes only the line matching both CODIGO and CONCEPTO, and then the lines of that
            ' record are reloaded.
            _Sesion.Db.EjecutarSql(Sql, False)
            '
            RellenaLineas(SelId)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LV_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LV.SelectedIndexChanged
        '+++
        Try
            'Selecciona el Id
            Dim SelId As String
            ' Runs on every selection change in LV and passes False here, while the toolbar
            ' handlers pass True.
            SelId = SW.Form.Control.LV.SeleccionId(LV, False)
            RellenaLineas(SelId)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
