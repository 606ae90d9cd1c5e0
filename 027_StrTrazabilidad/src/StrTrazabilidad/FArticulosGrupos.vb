' Maintains article groups and the articles that belong to each group, with one list for the
' groups and one for the selected group's members. Loading the form fills the groups list, and
' each selection change in it rebuilds the members list through a join with the ARTICULOS table.
' Groups are created and edited through a generic record screen bound to TbArtGrupos. Elements are
' created and edited through an SW.FEdRegistro template over TbArtGruposElem, and both kinds of
' delete run direct DELETE statements. After each change the affected list is reloaded, and every
' handler reports exceptions through MostrarError instead of letting them escape.
Option Explicit On
Option Strict On

Imports SW.Util
Imports SW.Form
Imports SW.Form.Control
Imports DorraLor

Namespace StrTrazabilidad
Public Class FArticulosGrupos
    ''' <summary>
    ''' Only the groups list is filled at load; the members list is filled once a group is selected.
    ''' </summary>
    Private Sub FArticulosGrupos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            RellenaLVGrupos()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Close()
    End Sub

    ''' <summary>
    ''' Returns True only after the list is filled; if the query or the fill throws, the error is
    ''' shown and the function ends with the default False.
    ''' </summary>
    Private Function RellenaLVGrupos() As Boolean
        Try
            Dim Sql As String = "SELECT " & "GRUPO" _
                                          & "," & "DESCRIPCION" _
                                          & " FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbArtGrupos") _
                                          & " ORDER BY GRUPO"
            _Sesion.Db.LV_Rellenar(LVGrupos, Sql, Nothing, Nothing, True, 0, True, False)
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the members list for the group currently selected in LVGrupos. The list is cleared
    ''' first, so with no selection (empty Id) it stays empty and the function returns False; it
    ''' returns True only after a successful fill.
    ''' </summary>
    Private Function RellenaLVElemGrupo() As Boolean
        Try
            LVElementos.Items.Clear()

            Dim Id As String
            Id = LV.SeleccionId(LVGrupos, False)

            Select Case Id
                Case ""
                Case Else
                    ' Joins the element rows with ARTICULOS on COD_ARTICULO to show each article's
                    ' NOMBRE, so an element whose code has no ARTICULOS row does not appear.
                    ' Single quotes in the key are doubled: a group O'B becomes 'O''B' inside the
                    ' literal.
                    Dim Sql As String = "SELECT G.COD_ARTICULO,A.NOMBRE FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbArtGruposElem") & " G," _
                                                              & "ARTICULOS A" _
                                                              & " WHERE" _
                                                              & " G.GRUPO='" & Replace(Id, "'", "''") & "' AND" _
                                                              & " A.COD_ARTICULO=G.COD_ARTICULO" _
                                                              & " ORDER BY G.COD_ARTICULO"
                    _Sesion.Db.LV_Rellenar(LVElementos, Sql, Nothing, Nothing, True, 0, True, False)
                    Return True
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub BGrupoNuevo_Click(sender As Object, e As EventArgs) Handles BGrupoNuevo.Click
        Try
            ' The list is reloaded only when the record screen returns OK, so a cancelled dialog
            ' leaves it unchanged.
            If ClXtraEditors.PantallaNuevoRegistro(_Sesion.Db, "Nuevo grupo", "StrT_Art_Grupo", "*", "TbArtGrupos", True, Nothing) = DialogResult.OK Then
                RellenaLVGrupos()
                LVGrupos.Focus()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BGrupoEditar_Click(sender As Object, e As EventArgs) Handles BGrupoEditar.Click
        Try
            Dim Id As String
            Id = LV.SeleccionId(LVGrupos, True)

            Select Case Id
                Case ""
                Case Else
                    ' The record is located by GRUPO equal to the selected key, which is quoted
                    ' through PonComillas rather than Replace.
                    If ClXtraEditors.PantallaEditarRegistro(_Sesion.Db, "Editar grupo", "StrT_Art_Grupo", "*", "TbArtGrupos", "GRUPO=" & _Sesion.Db.SQL.PonComillas(Id), True, True, True, Nothing) = DialogResult.OK Then
                        RellenaLVGrupos()
                        LVGrupos.Focus()
                    End If
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BGrupoBorrar_Click(sender As Object, e As EventArgs) Handles BGrupoBorrar.Click
        Try
            Dim Id As String
            Id = LV.SeleccionId(LVGrupos, True)

            Select Case Id
                Case ""
                Case Else
                    ' The group row is deleted at once, with no confirmation step in this handler,
                    ' and the groups list is then reloaded.
                    Dim Sql As String = "DELETE FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbArtGrupos") _
                                      & " WHERE GRUPO='" & Replace(Id, "'", "''") & "'"
                    _Sesion.Db.EjecutarSql(Sql, False)
                    RellenaLVGrupos()
                    LVGrupos.Focus()
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' No Try is needed here because RellenaLVElemGrupo catches and reports its own errors.
    ''' </summary>
    Private Sub LVGrupos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LVGrupos.SelectedIndexChanged
        RellenaLVElemGrupo()
    End Sub

    Private Sub BElemNuevo_Click(sender As Object, e As EventArgs) Handles BElemNuevo.Click
        Try
            Dim Id As String
            Id = LV.SeleccionId(LVGrupos, True)

            Select Case Id
                Case ""
                Case Else
                    Dim Plantilla As New SW.FEdRegistro
                    Dim Sql As String = "SELECT GRUPO,COD_ARTICULO FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbArtGruposElem")
                    ' GRUPO is preset to the selected group so the new element row belongs to it;
                    ' the template's query exposes only GRUPO and COD_ARTICULO.
                    Plantilla.AsignaValorPorDefecto("GRUPO", Id)
                    Plantilla.NuevoRegistro(_Sesion.Db, Sql, "NUEVO ELEMENTO", Nothing)
                    ' The members list is reloaded whatever NuevoRegistro returns, since its
                    ' outcome is not checked.
                    RellenaLVElemGrupo()
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BElemEditar_Click(sender As Object, e As EventArgs) Handles BElemEditar.Click
        Try
            Dim Grupo As String
            Grupo = LV.SeleccionId(LVGrupos, True)

            ' Both a group and an element must be selected; if either key comes back empty the
            ' handler does nothing.
            Select Case Grupo
                Case ""
                Case Else
                    Dim Elemento As String
                    Elemento = LV.SeleccionId(LVElementos, True)

                    Select Case Elemento
                        Case ""
                        Case Else
                            Dim Plantilla As New SW.FEdRegistro
                            ' The row is identified by the pair GRUPO and COD_ARTICULO, with
                            ' single quotes doubled in each value.
                            Dim Sql As String = "SELECT * FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbArtGruposElem") _
                                              & " WHERE" _
                                              & " GRUPO='" & Replace(Grupo, "'", "''") & "' AND" _
                                              & " COD_ARTICULO='" & Replace(Elemento, "'", "''") & "'"

                            Plantilla.EditarRegistro(_Sesion.Db, Sql, "EDITAR ELEMENTO", Nothing)
                            RellenaLVElemGrupo()
                    End Select
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BElemBorrar_Click(sender As Object, e As EventArgs) Handles BElemBorrar.Click
        Try
            Dim Grupo As String
            Grupo = LV.SeleccionId(LVGrupos, True)

            Select Case Grupo
                Case ""
                Case Else
                    Dim Elemento As String
                    Elemento = LV.SeleccionId(LVElementos, True)

                    Select Case Elemento
                        Case ""
                        Case Else
                            ' Removes only the selected pairing of group and article; the
                            ' article's own row in ARTICULOS is not touched.
                            Dim Sql As String = "DELETE FROM " & _Sesion.Db.SQL.ColocarPrefijoTabla("TbArtGruposElem") _
                                            & " WHERE" _
                                            & " GRUPO='" & Replace(Grupo, "'", "''") & "' AND" _
                                            & " COD_ARTICULO='" & Replace(Elemento, "'", "''") & "'"
                            _Sesion.Db.EjecutarSql(Sql, False)
                            ' The members list is refreshed while the same group stays selected,
                            ' so the deleted element disappears from view.
                            RellenaLVElemGrupo()
                    End Select
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
