' Creates or edits one price-list row in TB_TARIFAS, choosing the mode by whether z_Tarifa is
' empty when the form loads. On load, RellenarDatos builds the __Datos helper either without a row
' for a new record or with the row read by company and code. Accept, from the toolbar or F3, runs
' GrabarDatos. It validates code, name and type, then either creates the record and re-enters
' itself in edit mode, or writes the helper's changed fields with an UPDATE. The purchase/sale
' radio buttons and the TTipoTarifa text box keep each other in step through their change
' handlers.
Imports SW.Util
Imports DorraLor
Imports StrTrazabilidad.ModGlobal
Namespace StrTrazabilidad
Public Class FTarifa
    ''' <summary>
    ''' Set by the caller before showing the form; an empty z_Tarifa means a new record, and
    ''' z_Empresa falls back to the current company when editing.
    ''' </summary>
    Public z_Tarifa, z_Empresa As String
    ''' <summary>
    ''' Built in RellenarDatos and used by GrabarDatos to produce the SET clause, so saving depends
    ''' on Load having run first.
    ''' </summary>
    Private _FormDatos As __XtraForm.__Datos

    Private Sub TTipoTarifa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TTipoTarifa.TextChanged
        Try
            ' ToUpper makes "c" and "C" equivalent; any other text clears both radios, which
            ' GrabarDatos then rejects.
            Select Case TTipoTarifa.Text.ToUpper
                Case "C" : RaCompras.Checked = True
                Case "V" : RaVentas.Checked = True
                Case Else
                    RaCompras.Checked = False
                    RaVentas.Checked = False
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FTarifa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Exceptions raised here are swallowed with no message, unlike the other handlers.
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
            End Select
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FTarifa_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            LInfo.Text = ""
            RellenarDatos()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try

    End Sub

    Private Function RellenarDatos() As Boolean
        Try
            If (z_Tarifa = "") Then
                TEmpresa.Text = _ST.Core.Sistema.Empresa.Codigo
                _FormDatos = New __XtraForm.__Datos(Me, "", Nothing, LCampo)
            Else
                ' Editing needs both key parts, so a missing company takes the current one.
                If (z_Empresa = "") Then z_Empresa = _ST.Core.Sistema.Empresa.Codigo
                TEmpresa.Text = z_Empresa
                TTarifa.Text = z_Tarifa
                ' The code is locked because z_Tarifa, not the text box, is used as the key in the
                ' UPDATE's WHERE clause.
                TTarifa.Enabled = False

                Dim Sql As String
                Sql = "SELECT * FROM TB_TARIFAS WHERE EMPRESA=" & _
                         _Sesion.Db.SQL.PonComillas(z_Empresa) & _
                         " AND TARIFA=" & _Sesion.Db.SQL.PonComillas(z_Tarifa)
                Dim TablaTarifa As DataTable = _Sesion.Db.DataTable(Sql)
                ' Only a Nothing result is caught here; an empty table reaches Rows(0), throws,
                ' and ends in the Catch with MostrarError.
                If (TablaTarifa Is Nothing) Then
                    MsgBox(z_Empresa & " TARIFA:" & z_Tarifa & " NO ENCONTRADA")
                    Me.Close()
                Else
                    Dim oRow As DataRow = TablaTarifa.Rows(0)
                    _FormDatos = New __XtraForm.__Datos(Me, "", oRow, LCampo)
                    Return True
                End If
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarAceptar() As Boolean
        Try
            If (GrabarDatos()) Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Aceptar.Click
        PulsarAceptar()
    End Sub

    Private Function GrabarDatos(Optional ByVal NoComprobarPermisos As Boolean = False) As Boolean
        Try
            Dim Tarifa As String = TTarifa.Text.Trim

            ' The code is trimmed first, so "T01 " passes while "T 01" is rejected for its inner
            ' space.
            If (Tarifa = "" Or InStr(Tarifa, " ") <> 0) Then
                LInfo.Text = "Código incorrecto"
                GrabarDatos = False
                Exit Function
            End If

            If (TNombre.Text.Trim = "") Then
                LInfo.Text = "Nombre incorrecto"
                GrabarDatos = False
                Exit Function
            End If

            If (Not RaCompras.Checked And Not RaVentas.Checked) Then
                LInfo.Text = "Indique si es una tarifa de compra o de venta"
                GrabarDatos = False
                Exit Function
            End If

            If (z_Tarifa = "") Then ' Nuevo
                ' A missing permission returns False without setting any LInfo message.
                If (Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_NUEVO")) Then Return False
                ' A non-empty name means the code is already taken.
                If (_ST.Core.Empresa.Tarifas.DimeNombreTarifa(Tarifa) <> "") Then
                    LInfo.Text = "YA EXISTE LA TARIFA: " & Tarifa
                    Return False
                End If

                If (Not StrT.Datos.Tarifas.CrearNueva(Tarifa, TNombre.Text)) Then
                    LInfo.Text = "Error grabando registro"
                    Return False
                End If

                ' From here on the form is in edit mode, so the recursive call below and any later
                ' Accept update the row instead of creating it again.
                z_Tarifa = Tarifa   ' Para que no la pierda
                LTarifa.Text = Tarifa
                ' The WHERE clause only tests FECHA_CREA, so every TB_TARIFAS row with a null
                ' creation date is stamped, whatever its company or code.
                _Sesion.Db.EjecutarSql("UPDATE TB_TARIFAS SET FECHA_CREA=" & _
                                       _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha) & _
                                       ",USUARIO=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario) & " WHERE FECHA_CREA IS NULL")
                ' Passing True skips the TARIFAS_EDITAR check, so a user with only TARIFAS_NUEVO
                ' can still save the remaining fields of the new record.
                Return GrabarDatos(True)

            Else ' Editar
                If (Not NoComprobarPermisos) Then
                    If (Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "TARIFAS_EDITAR")) Then Return False
                End If

                Dim HayCampos As Boolean
                Dim CamposUpdate As String = _FormDatos.AsignarValores(Me, "TB_TARIFAS", _Sesion.Db)
                ' An empty string from AsignarValores means nothing changed, and the save succeeds
                ' without a query.
                If (CamposUpdate <> "") Then HayCampos = True
                CamposUpdate = "UPDATE TB_TARIFAS SET " & CamposUpdate

                If (HayCampos) Then
                    CamposUpdate = CamposUpdate & " WHERE EMPRESA=" & _
                        _Sesion.Db.SQL.PonComillas(TEmpresa.Text)
                    CamposUpdate = CamposUpdate & " AND TARIFA=" & _
                        _Sesion.Db.SQL.PonComillas(z_Tarifa)
                    ' If this fails, the message is shown and the function ends with its default
                    ' False, which keeps the form open.
                    If (_Sesion.Db.EjecutarSql(CamposUpdate)) Then
                        Return True
                    Else
                        MsgBox("Error grabando cambios: " & CamposUpdate)
                    End If
                Else
                    Return True
                End If
            End If

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        PulsarCancelar()
    End Sub

    Private Function PulsarCancelar() As Boolean
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Both radio buttons share this handler, and a state with neither checked writes an empty
    ''' type.
    ''' </summary>
    Private Sub RaCompras_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaCompras.CheckedChanged, RaVentas.CheckedChanged
        Try
            Dim Tipo As String = ""
            If RaCompras.Checked Then
                Tipo = "C"
            ElseIf RaVentas.Checked Then
                Tipo = "V"
            End If
            TTipoTarifa.Text = Tipo
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' LCampo is handed to __Datos in RellenarDatos, and any change to its text clears the last
    ''' validation message.
    ''' </summary>
    Private Sub LCampo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LCampo.TextChanged
        LInfo.Text = ""
    End Sub

    Private Sub BTarifaBase_Click(sender As Object, e As EventArgs) Handles BTarifaBase.Click
        StrT.Datos.Tarifas.Seleccionar(TTarifaBase)
    End Sub
End Class
End Namespace
