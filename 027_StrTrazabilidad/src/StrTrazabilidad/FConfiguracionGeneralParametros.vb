' Lets the user view and edit the five SQL connection parameters kept in the program's
' configuration. On load each parameter is read into its text box. F3 or the Aceptar button writes
' all five back. Escape or the Cancelar button closes the form without saving. The form closes
' after saving only when no write failed.
Namespace StrTrazabilidad
Public Class FConfiguracionGeneralParametros
#Region "CASCAOS DE EVENTO GENERODORES EN EDICIÓN"
    'Cerrar ventana
    Private Sub TSB_Cancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cancelar.Click
        Close()
    End Sub
    ''' <summary>
    ''' Exceptions raised while saving or closing from the keyboard are discarded without any
    ''' message.
    ''' </summary>
    Private Sub FConfiguracionGeneralParametros_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    GrabarDatos()
                Case Keys.Escape
                    Close()
            End Select
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "CARGA DE FORMULARIO"

    Private Sub FConfiguracionGeneralParametros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            RellenaDatos()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The same five keys are written back in GrabarDatos, so a key added here must also be added
    ''' there to round-trip.
    ''' </summary>
    Private Function RellenaDatos() As Boolean
        Try
            Dim sqlNombre = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlNombre")
            Dim sqlServidor = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlInstancia")
            Dim sqlUsuario = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlUsuario")
            Dim sqlPassword = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlPassword")
            Dim sqlBBDD = SL.Sistema.Archivo.Configuracion.LeerParametro("SqlBBDD")
            TSqlNombre.Text = sqlNombre
            TSqlInstancia.Text = sqlServidor
            TSqlUsuario.Text = sqlUsuario
            TSqlPassword.Text = sqlPassword
            TSqlBBDD.Text = sqlBBDD
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function
    Private Function GrabarDatos() As Boolean
        Try

            ' The values are written against the executable's path in the application folder, with
            ' an empty last argument for every key.
            Dim fichero = My.Application.Info.DirectoryPath + "\StrTrazabilidad.exe"
            ' Each write is attempted even after an earlier one fails, and fallos counts the
            ' failures. For example, two failed keys produce "Hubo 2 fallos grabando la
            ' configuración".
            Dim fallos = 0
            If False = SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlNombre", TSqlNombre.Text, fichero, "") Then fallos += 1
            If False = SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlInstancia", TSqlInstancia.Text, fichero, "") Then fallos += 1
            If False = SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlUsuario", TSqlUsuario.Text, fichero, "") Then fallos += 1
            If False = SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlPassword", TSqlPassword.Text, fichero, "") Then fallos += 1
            If False = SL.Sistema.Archivo.Configuracion.GrabarParametro("SqlBBDD", TSqlBBDD.Text, fichero, "") Then fallos += 1

            ' When any write fails, the form stays open with the edited values so the user can
            ' retry.
            If fallos = 0 Then
                MsgBox("Cambios grabados correctamente. Reinicie el programa")
                Close()
            Else
                MsgBox("Hubo " & fallos & " fallos grabando la configuración")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Function

#End Region

    Private Sub TSB_Aceptar_Click(sender As Object, e As EventArgs) Handles TSB_Aceptar.Click
        GrabarDatos()
    End Sub
End Class
End Namespace
