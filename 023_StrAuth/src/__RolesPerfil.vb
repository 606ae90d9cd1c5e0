' Maps the RolesPerfil table to the __Maestro base and adjusts only its edit screens.
' __PerfilesAplicacion opens this grid with a filter prefixed by this table's alias. Both
' WinPantallaEditar overloads remove every occurrence of AliasTabla(True) before passing the
' filter to the base.
Imports NorsaNia

Public Class __RolesPerfil
  Inherits __Maestro

#Region "DECLARACIONES"

#Region "Contructors"
  Public Sub New(auth_ As StrAuth.__Auth)
    MyBase.New(auth_.Conexion, "RolesPerfil",
               Crear_DD("S_RolesPerfil", "RP", "IdRolPerfil", "IdPerfilAplicacion,IdRol", "",
                        "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                        "Observacion",
                        False, 0),
                        "Roles Perfil", 0, __Conexion.BasesDeDatos.Superior)

  End Sub

#End Region

#End Region

  ''' <summary>
  ''' For example, alias plus "IdPerfilAplicacion=5" reaches the base edit screen as
  ''' "IdPerfilAplicacion=5".
  ''' </summary>
  Public Overrides Function WinPantallaEditar(ByRef Id As Integer, Tabs() As String, CamposTab() As String, Optional Filtro As String = "") As DialogResult
    Dim f_ As String = Filtro
    f_ = f_.Replace(AliasTabla(True), "")
    Return MyBase.WinPantallaEditar(Id, Tabs, CamposTab, f_)
  End Function

  Public Overrides Function WinPantallaEditar(ByRef Codigo As String, Tabs() As String, CamposTab() As String, Optional Filtro As String = "") As DialogResult
    Dim f_ As String = Filtro
    f_ = f_.Replace(AliasTabla(True), "")
    Return MyBase.WinPantallaEditar(Codigo, Tabs, CamposTab, f_)
  End Function
End Class
