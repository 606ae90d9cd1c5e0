''' <summary>
''' The environment and the application profile of the programs that sign in through the S_ tables
''' (StrAuth): the profile the user (or the user impersonated) has in S_PerfilesUsuario for this
''' environment and application, else the environment's default profile of S_PerfilesEntorno.
''' </summary>
Partial Public Class __Identificacion

    Private Sub LeerPerfilAplicacion()
        If _db Is Nothing OrElse IdAplicacion = 0 Then Return
        Dim e As DataTable = __Consulta.Tabla(_db, "SELECT IdEntorno FROM S_Entornos WHERE Entorno=@p0", Entorno)
        If e IsNot Nothing AndAlso e.Rows.Count > 0 Then IdEntorno = SL.__DB.__A_Integer(e.Rows(0)(0))
        Dim p As DataTable = __Consulta.Tabla(_db, "SELECT PA.IdPerfilAplicacion, PA.Perfil FROM S_PerfilesUsuario PU JOIN S_PerfilesAplicacion PA ON PA.IdPerfilAplicacion = PU.IdPerfilAplicacion " &
                                                   "WHERE PU.FechaAnulacion IS NULL AND PU.IdUsuario=@p0 AND PU.IdEntorno=@p1 AND PU.IdAplicacion=@p2", IdUsuarioParaPermisos, IdEntorno, IdAplicacion)
        If p Is Nothing OrElse p.Rows.Count = 0 Then
            p = __Consulta.Tabla(_db, "SELECT PA.IdPerfilAplicacion, PA.Perfil FROM S_PerfilesEntorno PE JOIN S_PerfilesAplicacion PA ON PA.IdPerfilAplicacion = PE.IdPerfilAplicacion " &
                                      "WHERE PE.FechaAnulacion IS NULL AND PE.IdEntorno=@p0 AND PE.IdAplicacion=@p1", IdEntorno, IdAplicacion)
        End If
        _idPerfil = 0 : _perfil = ""
        If p Is Nothing OrElse p.Rows.Count = 0 Then Return
        _idPerfil = SL.__DB.__A_Integer(p.Rows(0)(0))
        _perfil = SL.__DB.__A_Texto(p.Rows(0)(1))
    End Sub

End Class
