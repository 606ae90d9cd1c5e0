' Master for the PerfilesUsuario table on the __Auth connection, whose list screen gets an extra
' Roles Perfil button. WinPantallaMaestro keeps the shown form in _baseForm. The button handler
' reads that form to find the selected row and opens the RolesPerfil master of the same __Auth,
' filtered to it. The edit overrides strip this table's alias prefix from the filter before
' passing it on.
Imports NorsaNia

Public Class __PerfilesUsuario
    Inherits __Maestro
    Private _Auth As __Auth
    Private _baseForm As FMaestro

    Sub New(auth_ As __Auth)
        MyBase.New(auth_.Conexion, "PerfilesUsuario", __Maestro.Crear_DD("S_PerfilesUsuario", "PU", "IdUsuarioPerfil", "IdUsuario,IdEntorno,IdAplicacion"), "PerfilesUsuario")
        _Auth = auth_
    End Sub
    Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form
        _baseForm = WinForm_Maestro(FormPadre, Filtro)
        ' The button is added only when FormularioRecienCreado is set, so it is created once per
        ' new form rather than on every call.
        If _baseForm.FormularioRecienCreado Then
            Call _baseForm.Barras.Crear_BarButtonItem(0, "BBI_RolesPerfil", 1000, "Roles Perfil", AddressOf BBI_RolesPerfil_ItemClick)
        End If
        Call _baseForm.Mostrar()
        Return _baseForm
    End Function


    Private Sub BBI_RolesPerfil_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        If _baseForm.FilaActual Is Nothing Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un registro")
            Exit Sub
        End If
        ' The id is read from the IdPerfilAplicacion field of the selected record and converted
        ' with A_Integer. For example, 7 gives the RolesPerfil alias followed by
        ' IdPerfilAplicacion=7.
        Dim IdPerfilAplicacion As Integer = _baseForm.DB.A_Integer(Me.ValorCampo(_baseForm.DimeIdSeleccionado, "IdPerfilAplicacion"))
        Dim Filtro As String = _Auth.RolesPerfil.AliasTabla(True) & "IdPerfilAplicacion=" & IdPerfilAplicacion
        Call _Auth.RolesPerfil.WinPantallaMaestro(_baseForm.MdiParent, Filtro)
    End Sub
    Public Overloads Overrides Function WinPantallaEditar(ByRef Id As Integer, Tabs() As String, CamposTab() As String, Optional Filtro As String = "") As DialogResult
        ' Removes every occurrence of this table's alias prefix from the incoming filter, so alias
        ' plus IdUsuario=3 reaches the base editor as IdUsuario=3.
        Dim Filtro1 As String = Filtro : Filtro1 = Filtro1.Replace(Me.AliasTabla(True), "")
        Return MyBase.WinPantallaEditar(Id, Tabs, CamposTab, Filtro1)
    End Function
    Public Overloads Overrides Function WinPantallaEditar(ByRef Codigo As String, Tabs() As String, CamposTab() As String, Optional Filtro As String = "") As DialogResult
        Dim Filtro1 As String = Filtro : Filtro1 = Filtro1.Replace(Me.AliasTabla(True), "")
        Return MyBase.WinPantallaEditar(Codigo, Tabs, CamposTab, Filtro1)
    End Function
End Class
