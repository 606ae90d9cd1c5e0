''' <summary>
''' The program and the session: versions of the program and of this library, user, workstation and
''' machine.
''' </summary>
Public Class frmAcercaDe
    Private _core As __Core

    Public Sub New(core_ As __Core)
        InitializeComponent()
        _core = core_
    End Sub

    Private Sub frmAcercaDe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LApp.Text = Application.ProductName
            Dim info As New System.Text.StringBuilder
            info.AppendLine("Versión: " & Application.ProductVersion)
            ' Application.ProductVersion is the version of the running executable, while
            ' My.Application.Info.Version is the version of this library's assembly.
            info.AppendLine("CalriRia: " & My.Application.Info.Version.ToString)
            ' Without a core, only the program and library versions are shown.
            If _core IsNot Nothing Then
                info.AppendLine("Usuario: " & _core.Identificacion.Usuario.Codigo)
                info.AppendLine("Puesto: " & _core.Puesto)
                info.AppendLine("Equipo: " & _core.NombreMaquina)
            End If
            TInfo.Text = info.ToString
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
