Imports System.IO

Namespace StrConfig
Partial Public Class __Config
    ''' <summary>
    ''' A key of the settings of an application and environment: this file's own when they are this
    ''' config's, else those of their .ini in this file's folder.
    ''' </summary>
    Public Function LeerClave(app As String, env As String, clave As String, Optional porDefecto As String = "", Optional crearSiNoExiste As Boolean = False) As String
        If String.Equals(app, Me.App, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(If(env, ""), Me.Env, StringComparison.OrdinalIgnoreCase) Then
            Return LeerClave(clave, porDefecto, crearSiNoExiste)
        End If
        Return New __Config(app, env, ArchivoSQL, Path.GetDirectoryName(Archivo)).LeerClave(clave, porDefecto, crearSiNoExiste)
    End Function
End Class
End Namespace
