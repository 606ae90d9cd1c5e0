Namespace LorvaRa

    ' What FMain calls: its start (the program's options through
    ' ModInicio.IniciarPrograma, then menus and status bar), the menus of the masters and of the
    ' user, the status bar with the session's data, and the kinds of location labels.
    Partial Public Class FMain

        Private Const Ubicaciones As Integer = 0
        Private Const Posiciones As Integer = 1

        Private Sub FMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                _ST.FrmMain = Me
                ModInicio.IniciarPrograma(_ST.ParametrosInicioPrograma.Skip(1).ToArray)
                _ST.Core.SesionIniciar()
                Text = My.Application.Info.Title & " - " & _ST.Core.Sistema.Empresa.Codigo
                GenerarMenus(False)
                RellenaDatosPie()
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>Leaving the program ends the user's session (started in Load) as a change of user does: the user's last state is kept and the session's S_Sesiones row gets its end.</summary>
        Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
            Try
                _ST.Seguridad.Usuario.GuardarUltimoEstado()
                _Sesion.CerrarSesion()
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>Menus by the profile's permissions, then the masters' entries and the user's own menus (Menus.xml); Regenerar after a change of company.</summary>
        Private Function GenerarMenus(Regenerar As Boolean) As Boolean
            Try
                ComprobarPermisos()
                If _Sesion.CargaMaestros IsNot Nothing Then _Sesion.CargaMaestros.GenerarMenus(Name, MenuStrip1)
                If Not Regenerar Then StrT.Utilidades.StrMenus.CargarMenus(MenuStrip1, Name)
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

        ''' <summary>The status bar: connection, company and branch, user and profile, workstation and date.</summary>
        Private Function RellenaDatosPie() As Boolean
            Try
                SBP_Conexion.Text = If(_ST.Core.dbE Is Nothing, "", _ST.Core.dbE.Info.Database)
                SBP_Info.Text = _ST.Core.Sistema.Empresa.Codigo
                SBP_Delegacion.Text = _ST.Core.Sistema.Empresa.Delegacion
                SBP_Usuario.Text = _ST.Usuario
                SBP_Perfil.Text = _ST.Perfil
                SBP_Puesto.Text = _ST.Core.Puesto
                SBP_Fecha.Text = Format(_ST.Core.DimeFecha(False), "d")
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex)
                Return False
            End Try
        End Function

    End Class

End Namespace
