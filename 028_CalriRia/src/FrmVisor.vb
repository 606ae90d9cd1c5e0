''' <summary>
''' Form that keeps the __Core passed to its constructor and, on Load, starts StrVisor1 with it,
''' record type PZ and True, reporting any exception through SW.Util.MostrarError.
''' </summary>
Public Class FrmVisor
    Private _core As __Core

    Public Sub New(ByVal core_ As __Core)
        InitializeComponent()
        _core = core_
    End Sub
    Private Sub FrmVisor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            StrVisor1.IniciarVisor(_core, __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PZ, True)
        Catch ex As Exception
            SW.Util.MostrarError(ex)

        End Try

    End Sub

    Private Sub StrVisor1_Load(sender As Object, e As EventArgs) Handles StrVisor1.Load

    End Sub
End Class
