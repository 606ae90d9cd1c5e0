''' <summary>
''' Shows the application's version when loaded, and closes when the form or any of its three labels
''' is clicked.
''' </summary>
Public Class frmInicio

    Private Sub frmInicio_Click(sender As Object, e As EventArgs) Handles Me.Click, LApp.Click, LVersion.Click, LInfo.Click
        ' Any exception while closing is caught and ignored, so a click never raises an error.
        Try
            ' Cierra la ventana
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmInicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Version.ToString gives all four dot-separated parts, for example 1.0.0.0.
        Try
            ' Versión del programa
            LVersion.Text = My.Application.Info.Version.ToString
        Catch ex As Exception

        End Try
    End Sub

End Class
