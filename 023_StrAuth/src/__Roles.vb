''' <summary>
''' Maintains Roles rows through the __Maestro base and removes a role's RamasRol links, matched on
''' IdRol, when the role is deleted. The Borrar and Borrar_C overloads delete the links first and
''' keep the role if that fails. The BorrarWin overloads run the base delete with its dialog first
''' and remove the links only once it succeeds, without letting that result change the return value.
''' </summary>
Public Class __Roles
  Inherits NorsaNia.__Maestro

#Region "DECLARACIONES"

  Private _Auth As StrAuth.__Auth    'añado esto apra los Parametros

#Region "Contructors"
  Public Sub New(auth_ As StrAuth.__Auth)
    MyBase.New(auth_.Conexion, "Roles",
               Crear_DD("S_Roles", "RO", "IdRol", "IdAplicacion,Rol", "Nombre", _
                        "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", _
                        "Observacion",
                        False, 0), _
                        "Roles", 0, NorsaNia.__Conexion.BasesDeDatos.Superior)

    _Auth = auth_
  End Sub

#End Region

#End Region


  Public Overrides Function Borrar(Codigo As String) As Boolean
    If Me.BorrarRamasRol(Me.DimeId(Codigo)) = True Then
      Return MyBase.Borrar(Codigo)
    Else
      Return False
    End If
  End Function

  Public Overrides Function Borrar(Id As Integer) As Boolean
    If Me.BorrarRamasRol(Id) = True Then
      Return MyBase.Borrar(Id)
    Else
      Return False
    End If
  End Function

  Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
    ' The Id is read while the row still exists, before the base delete removes it.
    Dim id_ = Me.DimeId(Codigo)
    Dim r_ = MyBase.BorrarWin(Codigo, Preguntar)
    If r_ Then
      Me.BorrarRamasRol(id_)
    End If
    Return r_
  End Function

  Public Overrides Function BorrarWin(Id As Integer, Optional Preguntar As Boolean = True) As Boolean
    Dim r_ = MyBase.BorrarWin(Id, Preguntar)
    If r_ Then
      Me.BorrarRamasRol(Id)
    End If
    Return r_
  End Function

  Public Overrides Function Borrar_C(CondicionUnica As String) As Boolean
    ' DimeId_C resolves the row matching the condition so its links can be deleted before the role
    ' itself.
    Dim id_ = Me.DimeId_C(CondicionUnica)
    If Me.BorrarRamasRol(id_) = True Then
      Return MyBase.Borrar_C(CondicionUnica)
    Else
      Return False
    End If
  End Function


  ''' <summary>
  ''' For example, role 3 gives "IdRol = 3", which is sent to the shared RamasRol instance on _Auth;
  ''' the Boolean it returns gates Borrar and Borrar_C.
  ''' </summary>
  Private Function BorrarRamasRol(IdRol As Integer) As Boolean
    Dim condicion = "IdRol = " & IdRol
    Dim r_ = Me._Auth.RamasRol.Borrar_C(condicion)
    Return r_
  End Function

End Class
