Public Class SplashScreenOCR

    Public Sub New()
        InitializeComponent()

        ' Set the version information on the form
        LVersion.Text = "Versión " + My.Application.Info.Version.ToString
        ' The end year is read from the system clock each time the form is built.
        labelCopyright.Text = "Copyright © Orbital 1997-" & Date.Now.Year.ToString
    End Sub

    Public Overrides Sub ProcessCommand(cmd As [Enum], arg As Object)
        MyBase.ProcessCommand(cmd, arg)
    End Sub

    Public Enum SplashScreenCommand
        SomeCommandId
    End Enum

    Private Sub SplashScreenOCR_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Close()
    End Sub

    Private Sub SplashScreenOCR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            For Each c As Control In Me.Controls
                ' Only direct child controls get the close handler, and skipping Lwww keeps its
                ' click from closing the form.
                If c.Name = "Lwww" Then Continue For
                AddHandler c.Click, AddressOf SplashScreenOCR_Click
            Next
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Lwww_Click(sender As Object, e As EventArgs) Handles Lwww.Click
        Try
            SW.Sistema.EjecutarArchivo(Lwww.Text, "", "", ProcessWindowStyle.Normal, "open", 0)
        Catch ex As Exception
        End Try
    End Sub
End Class
