' Provides the applications master screen and links it to the screens for forms, trees, roles,
' profiles, parameters and default profiles of one application. WinPantallaMaestro builds or
' reuses the base form, adds six toolbar buttons when the form is new, and stores it in _baseForm.
' Every button handler then reads the selected row from _baseForm, so WinPantallaMaestro must run
' before any handler. Each handler builds a filter on IdAplicacion from the selected id and opens
' the matching master held by _Auth under the same parent form.
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports NorsaNia

Public Class __Aplicaciones
  Inherits __Maestro

#Region "Referencia a la clase base"
  ''' <summary>
  ''' Source of the related masters (Formularios, Arboles, Roles and the rest) that the toolbar
  ''' handlers open.
  ''' </summary>
  Private _Auth As __Auth
  ''' <summary>
  ''' Set by WinPantallaMaestro and read by every handler; it stays Nothing until the screen has
  ''' been opened once.
  ''' </summary>
  Private _baseForm As FMaestro
#End Region

#Region "Propiedades de la clase"

#End Region

#Region "Funciones sobrecargadas de la clase __Maestro"
  ''' <summary>
  ''' The base constructor call must come first. Afterwards the __Auth reference is kept, because
  ''' the handlers need it to reach the other masters.
  ''' </summary>
  Public Sub New(auth_ As __Auth)

    '---- Lo primero siempre que deriva de __Maestro ----
    MyBase.New(auth_.Conexion, "Aplicaciones",
               __Maestro.Crear_DD("S_Aplicaciones", "APP", "IdAplicacion", "Aplicacion", "Nombre",
                                  "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                  "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 20),
               "Aplicaciones", 0, __Conexion.BasesDeDatos.Superior)
    '----------------------------------------------------
    _Auth = auth_

  End Sub

  Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form

    _baseForm = WinForm_Maestro(FormPadre, Filtro)

    ' Buttons are added only when FormularioRecienCreado is set, so a reused form keeps the
    ' buttons it already has and is only shown again.
    If _baseForm.FormularioRecienCreado Then

      ' Ids 1000 to 1005 number the six buttons in order. Each button is wired to the handler that
      ' opens one related master filtered by application.
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_Formularios", 1000, "Formularios", AddressOf BBI_Formularios_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_Arboles", 1001, "Árboles", AddressOf BBI_Arboles_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_Roles", 1002, "Roles", AddressOf BBI_Roles_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_Perfiles", 1003, "Perfiles", AddressOf BBI_Perfiles_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_Parametros", 1004, "Parametros", AddressOf BBI_Parametros_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_PerfilesEntorno", 1005, "Perfiles Defecto", AddressOf BBI_PerfilesEntorno_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
    End If

    _baseForm.Mostrar()

    Return _baseForm

  End Function

  Private Sub BBI_Formularios_ItemClick(sender As Object, e As ItemClickEventArgs)

    Try

      With _baseForm
        ' Without a selected row there is no application id to filter on, so the user is told and
        ' nothing opens.
        If .FilaActual Is Nothing Then
          DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione una aplicación")
          Exit Sub
        End If
      End With

      ' The filter is the Formularios table alias followed by an IdAplicacion condition; with id 7
      ' selected, it ends in IdAplicacion=7.
      Dim filtro As String = _Auth.Formularios.AliasTabla(True) & "IdAplicacion=" & _baseForm.DimeIdSeleccionado(False)
      ' The related screen opens under the same parent as the applications screen.
      _Auth.Formularios.WinPantallaMaestro(_baseForm.ParentForm, filtro)

    Catch ex As Exception
      ' Any failure in building the filter or opening the screen is shown to the user instead of
      ' leaving the click event.
      SW.Util.MostrarError(ex)
    End Try

  End Sub

  Private Sub BBI_Arboles_ItemClick(sender As Object, e As ItemClickEventArgs)

    Try

      With _baseForm
        If .FilaActual Is Nothing Then
          DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione una aplicación")
          Exit Sub
        End If
      End With

      ' Same pattern as the Formularios button, against the Arboles master.
      Dim filtro As String = _Auth.Arboles.AliasTabla(True) & "IdAplicacion=" & _baseForm.DimeIdSeleccionado(False)
      _Auth.Arboles.WinPantallaMaestro(_baseForm.ParentForm, filtro)

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    End Try

  End Sub

  Private Sub BBI_Roles_ItemClick(sender As Object, e As ItemClickEventArgs)

    Try

      With _baseForm
        If .FilaActual Is Nothing Then
          DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione una aplicación")
          Exit Sub
        End If
      End With

      ' Same pattern, against the Roles master.
      Dim filtro As String = _Auth.Roles.AliasTabla(True) & "IdAplicacion=" & _baseForm.DimeIdSeleccionado(False)
      _Auth.Roles.WinPantallaMaestro(_baseForm.ParentForm, filtro)

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    End Try

  End Sub

  Private Sub BBI_Perfiles_ItemClick(sender As Object, e As ItemClickEventArgs)

    Try

      With _baseForm
        If .FilaActual Is Nothing Then
          DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione una aplicación")
          Exit Sub
        End If
      End With

      ' Same pattern, against the PerfilesAplicacion master.
      Dim filtro As String = _Auth.PerfilesAplicacion.AliasTabla(True) & "IdAplicacion=" & _baseForm.DimeIdSeleccionado(False)
      _Auth.PerfilesAplicacion.WinPantallaMaestro(_baseForm.ParentForm, filtro)

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    End Try

  End Sub

  Private Sub BBI_Parametros_ItemClick(sender As Object, e As ItemClickEventArgs)

    Try

      With _baseForm
        If .FilaActual Is Nothing Then
          DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione una aplicación")
          Exit Sub
        End If
      End With

      ' Same pattern, against the Parametros master.
      Dim filtro As String = _Auth.Parametros.AliasTabla(True) & "IdAplicacion=" & _baseForm.DimeIdSeleccionado(False)
      _Auth.Parametros.WinPantallaMaestro(_baseForm.ParentForm, filtro)

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    End Try

  End Sub

  Private Sub BBI_PerfilesEntorno_ItemClick(sender As Object, e As ItemClickEventArgs)

    Try

      With _baseForm
        If .FilaActual Is Nothing Then
          DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione una aplicación")
          Exit Sub
        End If
      End With

      ' Same pattern, against the PerfilesEntorno master.
      Dim filtro As String = _Auth.PerfilesEntorno.AliasTabla(True) & "IdAplicacion=" & _baseForm.DimeIdSeleccionado(False)
      _Auth.PerfilesEntorno.WinPantallaMaestro(_baseForm.ParentForm, filtro)

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    End Try

  End Sub


#End Region

End Class
