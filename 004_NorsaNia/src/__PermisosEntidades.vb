''' <summary>The table of permissions granted or denied to users, profiles and roles.</summary>
Public Class __PermisosEntidades

    Public Enum TiposEntidades
        Usuarios
        Perfiles
        Roles
    End Enum

    Private ReadOnly _identificacion As __Identificacion

    Public Sub New(identificacion_ As __Identificacion)
        _identificacion = identificacion_
    End Sub

    Public Property Tabla As String = "S_PermisosEntidades"

    ''' <summary>The letter stored in TipoEntidad: U, P or R.</summary>
    Public Shared Function Letra(tipo As TiposEntidades) As String
        Select Case tipo
            Case TiposEntidades.Usuarios : Return "U"
            Case TiposEntidades.Perfiles : Return "P"
            Case Else : Return "R"
        End Select
    End Function

    ''' <summary>Deletes one permission row, so its entity is back among the available ones.</summary>
    Public Function RevocarPermiso(idPermiso As Integer) As Boolean
        Dim n As Integer = __Consulta.Ejecutar(_identificacion.DbSistema, "DELETE FROM " & Tabla & " WHERE IdPermiso=@p0", idPermiso)
        _identificacion.BorrarCache()
        Return n > 0
    End Function

End Class
