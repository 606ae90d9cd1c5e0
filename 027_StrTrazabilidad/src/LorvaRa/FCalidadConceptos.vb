' A Windows form for maintaining the quality concepts stored in TB_CALIDAD_CONC, where users list,
' view, create, edit and delete them. The form switches between a list mode, where the toolbar TS1
' and the list are active, and an edit mode, where TS2 and the fields in GrDatos are active. The
' field _Concepto holds the key of the shown record and ties the steps together. Choosing a list
' row loads that record, and saving inserts or updates depending on whether a key is set. Deleting
' is limited to certain users and is refused while other tables still reference the concept.
Imports SW

Namespace LorvaRa
Public Class FCalidadConceptos

    ''' <summary>
    ''' Key of the record on screen. An empty string means no record is selected or a new one is
    ''' being entered, and this value decides INSERT versus UPDATE and whether TConcepto stays
    ''' editable.
    ''' </summary>
    Private _Concepto As String

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F5 reloads the list, and any exception here is dropped silently.
    ''' </summary>
    Private Sub FCalidadConceptos_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLV()
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FCalidadConceptos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Start in list mode so the data fields are read-only until New or Edit is pressed.
            PermitirLista()

            ' The blank first item sits at index 0, which Vaciar selects to mean no type.
            CoTipoDatos.Items.Add("")
            CoTipoDatos.Items.Add("Cadena")
            CoTipoDatos.Items.Add("Numérico")
            CoTipoDatos.Items.Add("Fecha")

            RellenaLV()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function RellenaLV() As Boolean
        Try
            Dim Sql As String

            Sql = "SELECT * FROM TB_CALIDAD_CONC ORDER BY CONCEPTO"
            ' Fills LV with every concept row, sorted by CONCEPTO.
            _Sesion.Db.LV_Rellenar(LV, Sql, Nothing, Nothing, True, 0, True, False)
            ' If an exception is caught, the function falls through and returns the default False.
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_RehacerLista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_RehacerLista.Click
        RellenaLV()
    End Sub

    Private Sub TSB_Nuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Nuevo.Click
        Try
            ' Clearing first also empties _Concepto, so PermitirEditar leaves TConcepto enabled
            ' and Grabar takes the INSERT branch.
            Vaciar()
            PermitirEditar()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode by locking the list and TS1 and enabling TS2 and every control inside
    ''' GrDatos.
    ''' </summary>
    Private Function PermitirEditar() As Boolean
        Try
            TS1.Enabled = False
            LV.Enabled = False
            TS2.Enabled = True

            Dim Ctl As Control
            For Each Ctl In GrDatos.Controls
                Ctl.Enabled = True
            Next

            TConcepto.Focus()
            ' For an existing record the key box is locked after focusing, because UPDATE matches
            ' on _Concepto and never rewrites CONCEPTO.
            If _Concepto <> "" Then TConcepto.Enabled = False
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function Vaciar() As Boolean
        Try
            _Concepto = ""
            TConcepto.Text = ""
            TDescripcion.Text = ""
            CoTipoDatos.SelectedIndex = 0
            TValValidos.Text = ""
            TValNoValidos.Text = ""
            ChSoloIndicados.Checked = False
            TValorDefecto.Text = ""

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function


    ''' <summary>
    ''' Only switches back to list mode, so edited text stays on screen until another row is
    ''' selected or loaded.
    ''' </summary>
    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        PermitirLista()
    End Sub

    Private Sub TSB_Grabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Grabar.Click
        Try
            Dim Sql As String

            If _Concepto = "" Then
                ' The empty column and value lists are filled one field at a time by
                ' ColocarCampoINSERT. The last argument is True for every text field and False
                ' only for SOLO_INDICADOS.
                Sql = "INSERT INTO TB_CALIDAD_CONC () VALUES ()"
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", TConcepto.Text, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DESCRIPCION", TDescripcion.Text, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_DATOS", CoTipoDatos.Text, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "VAL_VALIDO", TValValidos.Text, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "VAL_NO_VALIDO", TValNoValidos.Text, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "VAL_DEFECTO", TValorDefecto.Text, True)
                ' In VB, CInt(True) is -1, so Abs turns a checked box into 1 and an unchecked one
                ' into 0.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "SOLO_INDICADOS", Math.Abs(CInt(ChSoloIndicados.Checked)).ToString, False)
            Else
                ' The WHERE clause uses the stored key, not TConcepto.Text, so the concept code
                ' itself cannot be changed here.
                Sql = "UPDATE TB_CALIDAD_CONC SET"
                Sql = Sql & " DESCRIPCION=" & _Sesion.Db.SQL.PonComillas(TDescripcion.Text)
                Sql = Sql & ",TIPO_DATOS=" & _Sesion.Db.SQL.PonComillas(CoTipoDatos.Text)
                Sql = Sql & ",VAL_VALIDO=" & _Sesion.Db.SQL.PonComillas(TValValidos.Text)
                Sql = Sql & ",VAL_NO_VALIDO=" & _Sesion.Db.SQL.PonComillas(TValNoValidos.Text)
                Sql = Sql & ",VAL_DEFECTO=" & _Sesion.Db.SQL.PonComillas(TValorDefecto.Text)
                Sql = Sql & ",SOLO_INDICADOS=" & Math.Abs(CInt(ChSoloIndicados.Checked)).ToString
                Sql = Sql & " WHERE CONCEPTO=" & _Sesion.Db.SQL.PonComillas(_Concepto)
            End If

            ' On success the form returns to list mode and reloads the list. On failure it stays
            ' in edit mode with the input kept, so the user can retry.
            If _Sesion.Db.EjecutarSql(Sql, False) Then
                PermitirLista()
                RellenaLV()
            Else
                MsgBox("Error grabando datos")
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to list mode and disables every control in GrDatos.
    ''' </summary>
    Private Function PermitirLista() As Boolean
        Try
            TS1.Enabled = True
            TS2.Enabled = False
            LV.Enabled = True

            Dim Ctl As Control
            For Each Ctl In GrDatos.Controls
                Ctl.Enabled = False
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub LV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
        Try
            ' The list's selected id becomes the current key, and RellenaDatos then shows its data
            ' or clears the fields when the id is empty.
            _Concepto = SW.Form.Control.LV.SeleccionId(LV, False)
            RellenaDatos()
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the record for _Concepto into the fields. It returns True only when a row is found and
    ''' clears everything when no row exists.
    ''' </summary>
    Private Function RellenaDatos() As Boolean
        Try
            If _Concepto = "" Then
                Return Vaciar()
            End If

            Dim Sql As String
            Sql = "SELECT DESCRIPCION,TIPO_DATOS,VAL_VALIDO,VAL_NO_VALIDO,SOLO_INDICADOS,VAL_DEFECTO"
            Sql = Sql & " FROM TB_CALIDAD_CONC"
            Sql = Sql & " WHERE CONCEPTO=" & _Sesion.Db.SQL.PonComillas(_Concepto)

            Dim Datos() As Object
            ' The indexes below follow the SELECT order, so SOLO_INDICADOS is at index 4 and
            ' VAL_DEFECTO at index 5, even though the form shows them in another order.
            Datos = _Sesion.Db.DimeValorCampos(Sql)
            If Datos Is Nothing Then
                ' Vaciar also resets _Concepto, so a key whose row no longer exists is treated as
                ' no selection.
                Vaciar()
            Else
                TConcepto.Text = _Concepto
                TDescripcion.Text = Datos(0).ToString

                ' Positions the combo on the stored TIPO_DATOS text.
                SW.Form.Control.Combo.Situar(CoTipoDatos, Datos(1).ToString)
                TValValidos.Text = Datos(2).ToString
                TValNoValidos.Text = Datos(3).ToString
                ChSoloIndicados.Checked = _Sesion.Db.A_Boolean(Datos(4))
                TValorDefecto.Text = Datos(5).ToString

                Return True
            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Editar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Editar.Click
        Try
            ' Editing needs a loaded key; without one only a prompt is shown.
            If _Concepto <> "" Then
                PermitirEditar()
            Else
                MsgBox("Seleccione el concepto a editar")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Borrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Borrar.Click
        Try
            If _Concepto <> "" Then
                ' Only the users STR and SYSTEM may delete; everyone else gets a message.
                Select Case _ST.Usuario
                    Case "STR", "SYSTEM"

                        If MsgBox("¿Está seguro de que desea borrar el registro?", vbYesNo) = vbYes Then

                            Dim Ficha As String
                            Dim Sql As String

                            'Comprobar que el concepto no esté asignado a una ficha de trazabilidad
                            Sql = "SELECT * FROM TB_CALIDAD_LIN"
                            Sql = Sql & " WHERE CONCEPTO=" & _Sesion.Db.SQL.PonComillas(_Concepto)
                            ' Any non-empty first value means a trazabilidad line still uses the
                            ' concept, and that value is shown as the ficha.
                            Ficha = _Sesion.Db.DimeValorCampo(Sql)
                            If Ficha <> "" Then
                                MsgBox("No se puede eliminar porque está siendo usando en la ficha " & Ficha)
                                Exit Sub
                            End If

                            'Comprobar que el concepto no esté asignado a algún albarán
                            Dim Pedido As String
                            ' Same guard for delivery notes: a non-empty COD_PEDIDO blocks the
                            ' delete and is shown to the user.
                            Sql = "SELECT COD_PEDIDO FROM TB_CALIDAD_ALBC"
                            Sql = Sql & " WHERE CONCEPTO=" & _Sesion.Db.SQL.PonComillas(_Concepto)
                            Pedido = _Sesion.Db.DimeValorCampo(Sql)
                            If Pedido <> "" Then
                                MsgBox("No se puede eliminar porque está siendo usando en los albaranes" & vbCrLf & Pedido)
                                Exit Sub
                            End If

                            ' The delete runs only after both reference checks pass, and success
                            ' reloads the list.
                            Sql = "DELETE FROM TB_CALIDAD_CONC WHERE CONCEPTO=" & _Sesion.Db.SQL.PonComillas(_Concepto)
                            If _Sesion.Db.EjecutarSql(Sql, False) Then
                                RellenaLV()
                            Else
                                MsgBox("Error borrando concepto")
                            End If
                        End If
                    Case Else
                        MsgBox("Sólo el usuario STR puede realizar esta operación")
                End Select
            Else
                MsgBox("Seleccione el concepto a borrar")
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
