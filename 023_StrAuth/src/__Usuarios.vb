' Builds the user master screen and its extra toolbar actions. The constructor binds the inherited
' master behaviour to the Usuarios table, using the auth object's connection and a data
' dictionary. WinPantallaMaestro creates or reuses the form and, only on first creation, adds
' buttons for profiles, password reset, quick-access code, impersonating a user and cancelling
' impersonation. Every handler except cancel first requires a selected row, then passes the
' selected id or code to the auth object, the profile master or a local helper. Handlers read the
' form and button fields, so WinPantallaMaestro must run before any button is clicked.
Imports NorsaNia

Public Class __Usuarios
    Inherits __Maestro


    ''' <summary>
    ''' Reassigned on every WinPantallaMaestro call, so the handlers always act on the most recently
    ''' shown form.
    ''' </summary>
    Private _baseForm As FMaestro
    Private _Auth As __Auth


    Sub New(auth As __Auth)
        MyBase.New(auth.Conexion, "Usuarios", Crear_DD("S_Usuarios", "US", "IdUsuario", "Usuario", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", , 20), "Usuarios")
        _Auth = auth
    End Sub

    ''' <summary>
    ''' Kept as fields so the impersonate and cancel handlers can switch visibility later; they are
    ''' Nothing until WinPantallaMaestro has created them.
    ''' </summary>
    Dim _BBI_SuplantarUsuario As DevExpress.XtraBars.BarButtonItem
    Dim _BBI_CancelarSuplantacion As DevExpress.XtraBars.BarButtonItem

    Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form


        _baseForm = WinForm_Maestro(FormPadre, Filtro)

        ' Buttons are added only when the form is freshly created, so a reused form gets no
        ' duplicates. Visibility chosen here is not re-evaluated when an existing form is shown
        ' again.
        If _baseForm.FormularioRecienCreado Then

            _baseForm.Barras.Crear_BarButtonItem(0, "BBI_Perfiles", 1000, "Perfiles", AddressOf BBI_Perfiles_ItemClick)

            _baseForm.Barras.Crear_BarButtonItem(0, "BBI_ResetearPassword", 1001, "Restaurar Password", AddressOf BBI_ResetearPassword_ItemClick)
            _baseForm.Barras.Crear_BarButtonItem(0, "BBI_AccesoRapido", 1002, "Código de acceso rápido", AddressOf BBI_AccesoRapido_ItemClick)

            _BBI_SuplantarUsuario = _baseForm.Barras.Crear_BarButtonItem(0, "BBI_SuplantarUsuario", 1003, "Suplantar usuario", AddressOf BBI_SuplantarUsuario_ItemClick)
            _BBI_SuplantarUsuario.Visibility = DevExpress.XtraBars.BarItemVisibility.Always


            ' Impersonation stays available while an impersonation is active or for
            ' administrators; everyone else never sees it, which overrides the Always set just
            ' above.
            If Identificacion.HaySuplantacion Then
                _BBI_SuplantarUsuario.Visibility = DevExpress.XtraBars.BarItemVisibility.Always

            ElseIf Identificacion.Usuario.Administrador Then
                _BBI_SuplantarUsuario.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            Else
                _BBI_SuplantarUsuario.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If


            _BBI_CancelarSuplantacion = _baseForm.Barras.Crear_BarButtonItem(0, "BBI_CancelarSuplantacion", 1004, "Cancelar suplantacion", AddressOf BBI_CancelarSuplantacion_ItemClick)

            ' At creation, cancel is visible only if an impersonation is already active; the two
            ' handlers toggle it afterwards.
            If Identificacion.HaySuplantacion Then
                _BBI_CancelarSuplantacion.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            Else
                _BBI_CancelarSuplantacion.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If

        End If

        _baseForm.Mostrar()

        Return _baseForm
    End Function


    Private Sub BBI_ResetearPassword_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try


            If _baseForm.Seleccion.Rows.Count = 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un usuario")
                Exit Sub
            End If

            Dim IdUsuario As Integer = _baseForm.DimeIdSeleccionado

            RestaurarPassword(IdUsuario)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub BBI_CancelarSuplantacion_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try

            ' The button is hidden only when cancelling reports success, but the main window below
            ' is reinitialised whatever the result.
            If _Auth.Identificacion.CancelarSuplantacion() Then
                _BBI_CancelarSuplantacion.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End If

            ' The refresh happens only when this form is an MDI child of FrmMain; otherwise the
            ' application bar keeps its current state.
            If _baseForm.MdiParent IsNot Nothing Then
                If TypeOf _baseForm.MdiParent Is FrmMain Then

                    With DirectCast(_baseForm.MdiParent, FrmMain)
                        .LimpiarBarraAplicaciones()
                        .InicializarFormulario()
                    End With
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BBI_SuplantarUsuario_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try


            If _baseForm.Seleccion.Rows.Count = 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un usuario")
                Exit Sub
            End If

            Dim IdUsuario As Integer = _baseForm.DimeIdSeleccionado

            Dim Usuario As String = _baseForm.DimeCodigoSeleccionado()

            ' Both the numeric id and the user code are passed. On success the message shows the
            ' permissions user and the impersonated employee. On failure nothing is shown, yet the
            ' main window is still reinitialised below.
            If _Auth.Identificacion.SuplantarUsuario(Usuario, IdUsuario) Then
                SW.Util.DarMensaje("Suplantando a " & _Auth.Identificacion.UsuarioParaPermisos & "  " & _Auth.Identificacion.Usuario.SuplantadoEmpleado)
                _BBI_CancelarSuplantacion.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
            End If


            If _baseForm.MdiParent IsNot Nothing Then
                If TypeOf _baseForm.MdiParent Is FrmMain Then

                    With DirectCast(_baseForm.MdiParent, FrmMain)
                        .LimpiarBarraAplicaciones()
                        .InicializarFormulario()
                    End With
                End If
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BBI_AccesoRapido_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try


            If _baseForm.Seleccion.Rows.Count = 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un usuario")
                Exit Sub
            End If

            Dim IdUsuario As Integer = _baseForm.DimeIdSeleccionado

            VerAccesoRapido(IdUsuario)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Private Sub BBI_Perfiles_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        Try


            If _baseForm.Seleccion.Rows.Count = 0 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un usuario")
                Exit Sub
            End If

            ' The filter is the alias from AliasTabla(True) followed by "IdUsuario=" and the id,
            ' so for id 7 it ends with "IdUsuario=7". The profile master opens under this form's
            ' ParentForm.
            Dim Filtro As String = _Auth.PerfilesUsuario.AliasTabla(True) & "IdUsuario=" & _baseForm.DimeIdSeleccionado
            _Auth.PerfilesUsuario.WinPantallaMaestro(_baseForm.ParentForm, Filtro)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Public Sub RestaurarPassword(IdUsuario_ As Integer)
        Try
            ' The first optional argument is left at its default and only the user id is given.
            Identificacion.WinPantallaRestaurarPasswordLocal(, IdUsuario_)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub


    Public Sub VerAccesoRapido(IdUsuario_ As Integer)

        Try

            ' The user's code is looked up through the inherited DimeCodigo, then turned into the
            ' quick-access code. That code is shown as the input box's default text so it can be
            ' read or copied.
            Dim Codigo As String = DimeCodigo(IdUsuario_)

            Dim CodigoRapido = __Identificacion.__CodigoAccesoRapido(Codigo)

            Dim Texto = DevExpress.XtraEditors.XtraInputBox.Show(Nothing, "Código de acceso rápido", CodigoRapido)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub
End Class
