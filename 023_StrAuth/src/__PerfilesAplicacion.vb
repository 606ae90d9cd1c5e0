' Manages PerfilesAplicacion rows through the __Maestro base and links each row to its roles and
' users. WinPantallaMaestro adds two toolbar buttons that open the RolesPerfil and PerfilesUsuario
' grids from _Auth, filtered on the selected row's IdPerfilAplicacion. Both WinPantallaEditar
' overrides strip this table's alias prefix from the incoming filter before delegating to the base
' edit screen.
Imports NorsaNia
Imports DevExpress.XtraEditors

Public Class __PerfilesAplicacion
  Inherits __Maestro

#Region "DECLARACIONES"

  Private _Auth As StrAuth.__Auth    'añado esto apra los Parametros
  ''' <summary>
  ''' Set by WinPantallaMaestro; both button handlers read the current row and selected Id from it,
  ''' so they only work after that call.
  ''' </summary>
  Private _baseForm As FMaestro

#Region "Contructors"
  Public Sub New(auth As __Auth)
    MyBase.New(auth.Conexion, "PerfilesAplicacion",
               Crear_DD("S_PerfilesAplicacion", "PER", "IdPerfilAplicacion", "IdAplicacion,Perfil", "Nombre",
                        "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                        "Observacion",
                        False, 20),
                        "PerfilesAplicacion", 0, __Conexion.BasesDeDatos.Superior)
    Me._Auth = auth
  End Sub

#End Region

#End Region

  Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form
    _baseForm = WinForm_Maestro(FormPadre, Filtro, False)
    ' Buttons are created only on a freshly built form, so showing it again does not add
    ' duplicates.
    If _baseForm.FormularioRecienCreado Then
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_RolesPerfil", 1000, "Roles Perfil", AddressOf BBI_RolesPerfil_ItemClick)
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_UsuariosPerfil", 2000, "Usuarios Perfil", AddressOf BBI_UsuariosPerfil_ItemClick)
    End If

    _baseForm.Mostrar()
    Return _baseForm
  End Function
  Private Sub BBI_RolesPerfil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    ' FilaActual being Nothing is treated as no selected row, so no filter is built without an Id.
    If _baseForm.FilaActual Is Nothing Then
      XtraMessageBox.Show("Seleccione un registro")
      Exit Sub
    End If

    ' The filter is prefixed with the RolesPerfil alias, for example alias plus
    ' "IdPerfilAplicacion=5" for row 5. The RolesPerfil edit screens strip that alias again.
    Dim filtro_ As String = Me._Auth.RolesPerfil.AliasTabla(True) & "IdPerfilAplicacion=" & _baseForm.DimeIdSeleccionado
    Me._Auth.RolesPerfil.WinPantallaMaestro(_baseForm.MdiParent, filtro_)
  End Sub

  Private Sub BBI_UsuariosPerfil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    If _baseForm.FilaActual Is Nothing Then
      XtraMessageBox.Show("Seleccione un registro")
      Exit Sub
    End If

    Dim filtro_ As String = Me._Auth.PerfilesUsuario.AliasTabla(True) & "IdPerfilAplicacion=" & _baseForm.DimeIdSeleccionado
    Me._Auth.PerfilesUsuario.WinPantallaMaestro(_baseForm.MdiParent, filtro_)
  End Sub

  ''' <summary>
  ''' Removes every occurrence of AliasTabla(True) from the filter, so alias plus "IdAplicacion=3"
  ''' reaches the base edit screen as "IdAplicacion=3".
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
