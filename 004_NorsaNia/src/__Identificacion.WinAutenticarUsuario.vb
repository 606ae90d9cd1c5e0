' What 027 calls: the sign-in dialog with a user proposed (a locked session, a
' change of user), the password asked again.
Partial Public Class __Identificacion

    ''' <summary>Asks for the password of usuarioDefecto (the user may be changed) until they sign in or cancel.</summary>
    Public Function WinAutenticar(usuarioDefecto As String, Optional dominio As String = "") As Boolean
        Do
            Dim u As String = InputBox("Usuario", Aplicacion, If(usuarioDefecto, "")).Trim
            If u = "" Then Return False
            Dim p As String = InputBox("Contraseña de " & u, Aplicacion)
            If Autenticar(u, p, If(dominio = "", DominioConfig, dominio)) Then Return True
            SW.Util.DarMensaje("Usuario o contraseña incorrectos")
            usuarioDefecto = u
        Loop
    End Function

End Class
