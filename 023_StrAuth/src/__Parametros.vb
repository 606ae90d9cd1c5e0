' Looks up application parameters by name, choosing the best match for the current user and
' profile, and can create a default row. DimeValorParametro queries S_Parametros through its
' joins. With _Crear set, it inserts a wildcard row when nothing matches.
Imports NorsaNia
Imports StrExtensiones

Public Class __Parametros
  Inherits __Maestro

#Region "Referencia a la clase base"
  Private _Auth As __Auth
#End Region

#Region "funciones sobrecargadas de la clase __Maestro"

  Public Sub New(auth As __Auth)

    '---- Lo primero siempre que deriva de __Maestro ----
    MyBase.New(auth.Conexion, "Parametros",
               __Maestro.Crear_DD("S_Parametros", "PAR", "IdParametro", "IdAplicacion,IdUsuario,IdPerfilAplicacion,Parametro", "Descripcion",
                                  "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                  "UsuarioAnulacion", "FechaAnulacion", "Observacion"),
               "Parametros")
    '----------------------------------------------------
    _Auth = auth

  End Sub

#End Region


  ''' <summary>
  ''' Returns the Valor column of the best match. With no match, it returns _ValorDefecto if _Crear
  ''' is set and an empty string otherwise. Any error is shown and gives an empty string.
  ''' </summary>
  Public Function DimeValorParametro(_Parametro As String, Optional _Crear As Boolean = False, Optional _ValorDefecto As String = "", Optional _Descripcion As String = Nothing) As String

    Try

      Dim sql As String = ""
      sql += "SELECT TOP 1 P.*" & vbCrLf
      sql += "FROM S_Parametros P" & vbCrLf
      sql += "JOIN S_Aplicaciones A ON A.IdAplicacion = P.IdAplicacion" & vbCrLf
      sql += "JOIN S_Usuarios U ON U.IdUsuario = P.IdUsuario" & vbCrLf
      sql += "JOIN S_PerfilesAplicacion PA ON PA.IdPerfilAplicacion = P.IdPerfilAplicacion" & vbCrLf

      sql &= "WHERE P.Parametro = " & EntreComillas(_Parametro) & " AND " & vbCrLf
      sql &= "      P.IdAplicacion = " & _Auth.IdAplicacion & " AND " & vbCrLf
      ' A row matches the exact user or the wildcard user '*', and the same holds for the profile.
      ' Only the current application is considered.
      sql &= "      (U.Usuario = " & EntreComillas(_Auth.UsuarioParaPermisos) & " OR U.Usuario = '*') AND " & vbCrLf
      sql &= "      (PA.Perfil = " & EntreComillas(_Auth.Perfil) & " OR PA.Perfil = '*') " & vbCrLf
      ' An exact user match beats an exact profile match. A row for the user with profile '*'
      ' sorts as (0,1), and one for '*' with the profile sorts as (1,0), so TOP 1 takes the first.
      ' Full wildcards (1,1) come last.
      sql += "ORDER BY CASE WHEN U.Usuario = '*' THEN 1 ELSE 0 END," & vbCrLf
      sql += "         CASE WHEN PA.Perfil = '*' THEN 1 ELSE 0 END"

      Dim dt As DataTable = CalculaDT(sql)

      Dim Valor As String = ""

      If dt.Rows.Count > 0 Then
        Valor = dt.Rows(0).Item("Valor").ToString
      Else
        If _Crear Then

          'Creamos el parámetro
          Dim IdUsuarioComodin As Integer = _Auth.DBS.A_Integer(_Auth.Usuarios.DimeId("*"))
          ' The new row uses the wildcard user and this application's wildcard profile, so later
          ' lookups by any user and profile find it.
          Dim IdPerfilComodin As Integer = _Auth.DBS.A_Integer(_Auth.PerfilesAplicacion.DimeId_C($"IdAplicacion = {_Auth.IdAplicacion} AND Perfil = {"*".SQL_EntreComillas}"))

          _Auth.Parametros.Nuevo({"IdAplicacion", "IdUsuario", "IdPerfilAplicacion", "Parametro", "Valor", "Descripcion"}, {_Auth.IdAplicacion, IdUsuarioComodin, IdPerfilComodin, _Parametro, _ValorDefecto, _Descripcion})

          Valor = _ValorDefecto

        End If
      End If

      Return Valor

    Catch ex As Exception
      SW.Util.MostrarError(ex)
      Return ""
    End Try

  End Function

End Class
