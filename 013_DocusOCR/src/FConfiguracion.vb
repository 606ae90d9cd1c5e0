' Edits the application's saved settings. The Load handler copies each My.Settings value into its
' control, and accepting copies them back and saves them with My.Settings.Save. Accepting, from
' the toolbar button or F3, first runs a connection test built from the server, database and
' credential fields. If that test fails, the user is asked whether to continue, and answering No
' leaves the settings unsaved and the form open. The test result is shown in LConexion, whose Tag
' holds detail shown on click, and any edit to a connection field clears that text.
Imports SW.Util
Imports StrExtensiones

Public Class FConfiguracion

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        Call PulsarAceptar()
    End Sub

    Private Function PulsarAceptar() As Boolean
        Try

            ' AplicarCambios returns False when a failed test is declined or an exception occurs,
            ' so Save and Close run only after every setting has been copied.
            If AplicarCambios() Then
                My.Settings.Save()
                DialogResult = Windows.Forms.DialogResult.OK
                Close()
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Mirror of FConfiguracion_Load, so a setting added here needs the matching line there. It
    ''' returns True only after all twelve assignments; Exit Function and the Catch both leave the
    ''' default False.
    ''' </summary>
    Private Function AplicarCambios() As Boolean
        Try

            If Not ProbarConexion() Then
                If MsgBox("La conexión no es correcta. ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Function
            End If

            My.Settings.Servidor = TServidor.Text
            My.Settings.BaseDatosSistema = TBaseDatos.Text
            My.Settings.Empresa = TEmpresa.Text
            My.Settings.VersionA3 = TVersionA3.Text.A_Integer
            My.Settings.Usuario = TUsuario.Text
            ' The typed password is stored even when SolicitarPassword is checked and the box is
            ' disabled.
            My.Settings.Password = TPassword.Text
            My.Settings.EsContable = ChContable.Checked
            My.Settings.CampoArtDefecto = TArtDefecto.Text
            My.Settings.ForzarEjercicio = ChForzarEjercicio.Checked
            My.Settings.MilisegundosIntro = TMilisegundos.Text.A_Integer
            My.Settings.ReferenciaProveedor = ChReferenciaProveedor.Checked
            My.Settings.SolicitarPassword = ChSolicitarPassword.Checked
            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Function PulsarCancelar() As Boolean
        Try

            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' F3 and Escape act as the accept and cancel toolbar buttons.
    ''' </summary>
    Private Sub FConfiguracion_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    Call PulsarAceptar()
                Case Keys.Escape
                    Call PulsarCancelar()
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FConfiguracion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            TServidor.Text = My.Settings.Servidor
            TBaseDatos.Text = My.Settings.BaseDatosSistema
            TEmpresa.Text = My.Settings.Empresa
            TVersionA3.Text = My.Settings.VersionA3.ToString
            TUsuario.Text = My.Settings.Usuario
            TPassword.Text = My.Settings.Password
            ChContable.Checked = My.Settings.EsContable
            TArtDefecto.Text = My.Settings.CampoArtDefecto
            ChForzarEjercicio.Checked = My.Settings.ForzarEjercicio
            TMilisegundos.Text = My.Settings.MilisegundosIntro.ToString
            ChReferenciaProveedor.Checked = My.Settings.ReferenciaProveedor
            ChSolicitarPassword.Checked = My.Settings.SolicitarPassword
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Call PulsarCancelar()
    End Sub

    ''' <summary>
    ''' Clears the test result whenever a field that feeds the connection string changes, so an
    ''' earlier "Conexión correcta" cannot describe values no longer on screen.
    ''' </summary>
    Private Sub TEmpresa_TextChanged(sender As Object, e As EventArgs) Handles TServidor.TextChanged, TBaseDatos.TextChanged, TUsuario.TextChanged, TEmpresa.TextChanged, ChContable.CheckedChanged,
                                                                              TPassword.TextChanged
        LConexion.Text = ""
    End Sub

    Private Sub BProbar_Click(sender As Object, e As EventArgs) Handles BProbar.Click
        Call ProbarConexion()
    End Sub

    ''' <summary>
    ''' Builds a SQL Server connection string and tries to connect, returning True only on success.
    ''' An empty server or database, a cancelled prompt or an exception leaves the default False.
    ''' </summary>
    Private Function ProbarConexion() As Boolean
        Try

            If TServidor.Text = "" Or TBaseDatos.Text = "" Then
                LConexion.Text = "No se ha indicado el servidor y la base datos de Nexus"
                Exit Function
            End If

            Dim s As String = ""
            ' For server SRV and database DB with no user, the result is
            ' "Server=SRV;Database=DB;Integrated Security=SSPI;". With user U and password P it is
            ' "Server=SRV;Database=DB;User=U;Password=P".
            Dim cs As String = "Server=" & TServidor.Text
            cs = cs & ";Database=" & TBaseDatos.Text

            Dim db As SW.__DB
            If TUsuario.Text <> "" Then
                cs = cs & ";User=" & TUsuario.Text

                Dim password As String = TPassword.Text
                ' When the password is requested, the stored text is ignored and the user is
                ' prompted. If StrInputBox returns False, the jump to Fin skips the connection
                ' attempt.
                If ChSolicitarPassword.Checked Then
                    password = ""
                    If Not StrInputBox("Contraseña de " & TUsuario.Text, password, False, False, "", True, False, False, True) Then GoTo Fin
                End If

                cs = cs & ";Password=" & password
            Else
                cs = cs & ";Integrated Security=SSPI;"
            End If

            db = New SW.__DB(SL.__DB.TiposConexion.SqlServer, cs, "Test", Nothing, "", "", 45, "")

            If db.Conectar Then
                LConexion.Text = "Conexión correcta"
                ' Clearing Tag on success stops LConexion_Click from showing detail left by an
                ' earlier failure.
                LConexion.Tag = ""
                Return True
            Else
                LConexion.Text = "Error conectando"
                LConexion.Tag = s
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
Fin:
    End Function

    ''' <summary>
    ''' Shows the text kept in Tag only when it is non-empty.
    ''' </summary>
    Private Sub LConexion_Click(sender As Object, e As EventArgs) Handles LConexion.Click
        Try

            If LConexion.Tag IsNot Nothing Then
                If LConexion.Tag.ToString <> "" Then
                    MsgBox(LConexion.Tag.ToString)
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChSolicitarPassword_CheckedChanged(sender As Object, e As EventArgs) Handles ChSolicitarPassword.CheckedChanged
        ' The password box is locked while the password is prompted for at test time, since
        ' ProbarConexion then ignores its text.
        TPassword.Enabled = Not ChSolicitarPassword.Checked
    End Sub
End Class
