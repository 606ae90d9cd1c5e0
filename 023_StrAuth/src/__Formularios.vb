' Manages the forms master, where each row names an assembly file, a class and a method, and keeps
' the constructor parameter rows of that class in step. getPantalla walks the user through picking
' a file, a class and a method. WinPantallaNuevo and the assembly button save that choice and then
' call TratamientoParametros, which reflects on the class's first constructor to add, update or
' trim the top-level rows in _Auth.ParametrosFormulario. The delete overrides remove those
' parameter rows together with the form. _baseForm is set by WinPantallaMaestro and used by the
' other paths, so the screen must be opened first.
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports NorsaNia
Imports StrExtensiones



Public Class __Formularios
  Inherits __Maestro

#Region "Referencia a la clase base"
  Private _Auth As __Auth
  Private _baseForm As FMaestro
#End Region

#Region "funciones sobrecargadas de la clase __Maestro"

  Public Sub New(auth_ As __Auth)

    '---- Lo primero siempre que deriva de __Maestro ----
    MyBase.New(auth_.Conexion, "Formularios",
               __Maestro.Crear_DD("S_Formularios", "FRM", "IdFormulario", "", "Nombre",
                                  "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                  "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 15),
               "Formularios")
    '----------------------------------------------------
    _Auth = auth_

  End Sub

  Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form

    _baseForm = WinForm_Maestro(FormPadre, Filtro)

    If _baseForm.FormularioRecienCreado Then
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_ChooseAssembly", 1000, "Seleccionar Ensamblado", AddressOf BBI_ChooseAssembly_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_Parametros", 1001, "Parámetros Constructor", AddressOf BBI_Parametros_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
    End If

    _baseForm.Mostrar()

    Return _baseForm

  End Function

  Public Overrides Function WinPantallaNuevo(Optional ByRef NuevoId As Integer = -1, Optional ByRef CodigoNuevo As String = "", Optional Tabs() As String = Nothing,
                                             Optional CamposTab() As String = Nothing, Optional Filtro As String = "") As DialogResult

    ' Nothing means a dialog was cancelled or loading failed. Exit Function then returns the
    ' default DialogResult, None, the same value as the normal path.
    Dim pantalla As Pantalla = getPantalla()
    If pantalla Is Nothing Then Exit Function

    Dim miIdAplicacion As Integer
    ' With a filter, the application id is read from its IdAplicacion condition, and the user is
    ' asked for it when that gives 0. Without a filter, the current application is used.
    If Filtro <> "" Then
      miIdAplicacion = ValorCampo_C_s(Filtro, "IdAplicacion").A_Integer
      If miIdAplicacion = 0 Then miIdAplicacion = InputBox("Introduzca Id Aplicacion").A_Integer
    Else
      miIdAplicacion = _Auth.IdAplicacion
    End If

    ' The suggested name joins the current application and the chosen class. An empty answer
    ' cancels before anything is saved.
    Dim miNombre As String = DevExpress.XtraEditors.XtraInputBox.Show("Nombre:", "Nombre formulario", $"{_Auth.Aplicacion}: {pantalla.Clase}")
    If miNombre = "" Then
      SW.Util.DarMensaje("Proceso cancelado")
      Exit Function
    End If

    ' Nuevo's result becomes the new row id, which TratamientoParametros needs in order to attach
    ' the parameters. The list is refreshed first so the new form appears.
    Dim id As Integer = Nuevo({"IdAplicacion", "Nombre", "Assembly", "Clase", "Metodo"}, {miIdAplicacion, miNombre, pantalla.Assembly, pantalla.Clase, pantalla.Metodo}).ToString.A_Integer
    _baseForm.RellenaLista(False)
    TratamientoParametros(id)

    Return DialogResult.None

  End Function

  Private Sub BBI_ChooseAssembly_ItemClick(sender As Object, e As ItemClickEventArgs)

    Try

      With _baseForm
        If .FilaActual Is Nothing Then
          DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un formulario")
          Exit Sub
        End If
      End With

      Dim pantalla As Pantalla = getPantalla()
      If pantalla Is Nothing Then Exit Sub

      ' The chosen file, class and method overwrite those of the selected form, and its parameter
      ' rows are then rebuilt for the new class.
      Dim id As Integer = Me.DimeId(_baseForm.FilaActual)
      Actualizar(id, {"Assembly", "Clase", "Metodo"}, {pantalla.Assembly, pantalla.Clase, pantalla.Metodo})
      TratamientoParametros(id)

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    End Try

  End Sub

  Private Sub BBI_Parametros_ItemClick(sender As Object, e As ItemClickEventArgs)

    Dim miIdFormulario As Integer = _baseForm.DimeIdSeleccionado(False)

    If miIdFormulario = 0 Then
      DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un formulario o clase")
      Exit Sub
    End If

    ' Shows only the top-level parameters of the selected form, meaning IdPadre is null or 0. {0}
    ' takes the table alias in all three places.
    Dim filtro As String = String.Format("{0}.IdFormulario=" & miIdFormulario & " AND ({0}.IdPadre IS NULL OR {0}.IdPadre = 0)", _Auth.ParametrosFormulario.AliasTabla(False))
    _Auth.ParametrosFormulario.WinPantallaMaestro(_baseForm.MdiParent, filtro)

  End Sub

  ''' <summary>
  ''' Parameter rows are deleted first, and the form row only if that succeeded. A failed parameter
  ''' deletion leaves the form in place and returns False.
  ''' </summary>
  Public Overrides Function Borrar(Codigo As String) As Boolean
    Return If(BorrarParametrosFormulario(Me.DimeId(Codigo)), MyBase.Borrar(Codigo), False)
  End Function

  Public Overrides Function Borrar(Id As Integer) As Boolean
    Return If(BorrarParametrosFormulario(Id), MyBase.Borrar(Id), False)
  End Function

  Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean

    ' The id is taken before the base deletion runs. Parameters are removed only when the
    ' confirmed delete succeeded.
    Dim id As Integer = Me.DimeId(Codigo)

    Dim OK As Boolean = MyBase.BorrarWin(Codigo, Preguntar)
    If OK Then BorrarParametrosFormulario(id)

    Return OK

  End Function

  Public Overrides Function BorrarWin(Id As Integer, Optional Preguntar As Boolean = True) As Boolean

    Dim OK As Boolean = MyBase.BorrarWin(Id, Preguntar)
    If OK Then BorrarParametrosFormulario(Id)

    Return OK

  End Function

  Public Overrides Function Borrar_C(CondicionUnica As String) As Boolean

    Dim id As Integer = Me.DimeId_C(CondicionUnica)
    Return If(BorrarParametrosFormulario(id), MyBase.Borrar_C(CondicionUnica), False)

  End Function

  Private Function BorrarParametrosFormulario(IdFormulario As Integer) As Boolean
    ' The condition does not test IdPadre, so it matches both the top-level and the child
    ' parameter rows of the form.
    Dim strCondicion As String = $"IdFormulario = {IdFormulario}"
    Dim OK As Boolean = _Auth.ParametrosFormulario.Borrar_C(strCondicion)
    Return OK
  End Function

#End Region

#Region "Funciones privadas de la clase"

  ''' <summary>
  ''' Carries the user's choice out of getPantalla.
  ''' </summary>
  Private Class Pantalla
    Public Assembly As String
    Public Clase As String
    Public Metodo As String
    Public Parameters As ParameterInfo()
  End Class

  Private Function getPantalla() As Pantalla

    Try

      Using opf As New OpenFileDialog With {
        .Filter = "Dll Files (*.dll)|*.dll|Exe Files (*.exe)|*.exe|All Files (*.*)|*.*"
      }

      ' Cancelling any of the three dialogs returns Nothing, so callers stop without saving.
      If opf.ShowDialog() <> DialogResult.OK Then Return Nothing
      Dim assembly As Assembly = _Auth.DameAssembly(opf.FileName)

      Dim defaultClass As String = ""
      Using popUpClase As New PopUpClases(assembly)
      If popUpClase.ShowDialog <> DialogResult.OK Then Return Nothing
      defaultClass = popUpClase.Clase
      End Using

      Dim defaultMethod As String = ""
      Using popUpMetodo As New PopUpMetodos(assembly, defaultClass)
      If popUpMetodo.ShowDialog <> DialogResult.OK Then Return Nothing

      defaultMethod = popUpMetodo.Metodo
      ' SafeFileName drops the folder, so Assembly stores just the file name, which
      ' TratamientoParametros later passes to DameAssembly.
      Dim pantalla As New Pantalla With {
        .Assembly = opf.SafeFileName,
        .Clase = defaultClass,
        .Metodo = defaultMethod,
        .Parameters = popUpMetodo.Parameters
      }

      Return pantalla
      End Using
      End Using

    Catch ex As Exception
      SW.Util.MostrarError(ex)
      Return Nothing
    End Try

  End Function

  ''' <summary>
  ''' Matches the top-level parameter rows to the parameters of the class's constructor at index 0,
  ''' by position, with Orden counting from 1.
  ''' </summary>
  Public Sub TratamientoParametros(Id As Integer)

    Try

      Dim parameters As ParameterInfo() = Nothing
      Dim result As Object() = Me.ValorCampos(Id, "Assembly,Clase")
      Dim assembly As String = result(0).ToString
      Dim ObjetClass As String = result(1).ToString

      Dim oAssembly As Assembly = _Auth.DameAssembly(assembly)
      Dim tipo As Type = _Auth.DameTipoClase(oAssembly, ObjetClass)
      Dim constructor As MethodBase = _Auth.DameConstructorInfo(tipo, 0)

      parameters = constructor.GetParameters
      Dim Orden As Integer = 0

      For Each param As ParameterInfo In parameters
        Orden += 1

        ' A row is matched by form, position and being top-level, so child rows with an IdPadre
        ' are never touched here.
        Dim condicion As String = "IdFormulario=" & Id.ToString & " AND Orden=" & Orden.ToString & " AND (IdPadre IS NULL OR IdPadre = 0)"
        ' Keeps only the file name of the parameter type's assembly; C:\lib\Tipos.dll gives
        ' Tipos.dll.
        Dim partes() As String = param.ParameterType.Assembly.Location.Split("\"c, "/"c)
        Dim assembly_File As String = partes(partes.Length - 1)

        ' A missing position gets a new row that includes its optional flag. An existing row has
        ' only its assembly and type refreshed.
        If _Auth.ParametrosFormulario.NumeroRegistros(condicion) = 0 Then
          _Auth.ParametrosFormulario.Nuevo({"IdFormulario", "Assembly", "Tipo", "Opcional", "Orden"},
                                           {Id, assembly_File, param.ParameterType.FullName, param.IsOptional, Orden})
        Else
          Dim idParam As Integer = _Auth.ParametrosFormulario.DimeId_C(condicion)
          _Auth.ParametrosFormulario.Actualizar(idParam, {"Assembly", "Tipo"}, {assembly_File, param.ParameterType.FullName})
        End If

      Next

      ' After the loop, Orden equals the parameter count, so higher rows are stale. A constructor
      ' that shrank from 3 to 2 parameters loses the Orden 3 row; one with no parameters loses all
      ' top-level rows and no screen opens.
      Dim condi As String = "IdFormulario=" & Id.ToString & " AND Orden > " & Orden.ToString & " AND (IdPadre IS NULL OR IdPadre = 0)"
      _Auth.ParametrosFormulario.Borrar_C(condi)

      If Orden > 0 Then

        Dim miFiltro As String = String.Format("{0}.IdFormulario=" & Id & " AND ({0}.IdPadre IS NULL OR {0}.IdPadre = 0)", _Auth.ParametrosFormulario.AliasTabla(False))
        _Auth.ParametrosFormulario.WinPantallaMaestro(_baseForm.MdiParent, miFiltro)

      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex)
      Exit Sub
    End Try

  End Sub

#End Region

End Class
