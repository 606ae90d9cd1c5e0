''' <summary>
''' The licence manager: asks the registration service whether this machine holds a licence of
''' the running program, and shows the product it runs as (PRO, or DEMO when it holds none).
''' </summary>
Public Class FAcceso

    Private ReadOnly _programa As Reflection.AssemblyName = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetExecutingAssembly()).GetName()

    Private Sub FAcceso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LPrograma.Text = _programa.Name & " " & _programa.Version.ToString
        LEquipo.Text = Environment.MachineName
        Comprobar()
    End Sub

    Private Sub BComprobar_Click(sender As Object, e As EventArgs) Handles BComprobar.Click
        Comprobar()
    End Sub

    Private Sub Comprobar()
        Try
            Dim NumLicencias As Integer
            Dim Registrado As Boolean = ClRegistro.EstaRegistradoEquipo(_programa.Name, _programa.Version.Major, Nothing, NumLicencias, 0, "")
            LProducto.Text = If(Registrado AndAlso NumLicencias > 0, "PRO", "DEMO")
            LLicencias.Text = If(Registrado, "Licencias en este equipo: " & NumLicencias, "Este equipo no está registrado: el programa funciona en modo DEMO.")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Close()
    End Sub
End Class
