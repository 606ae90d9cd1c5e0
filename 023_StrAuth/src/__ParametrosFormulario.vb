' Manages constructor parameter rows, which form a tree: top-level rows belong to a form, and
' child rows point to their parent through IdPadre. The children button reads the selected row's
' type and calls TratamientoParametros. That method reflects on the type's first constructor to
' sync the child rows, then opens them in a separate screen. The delete overrides remove a row's
' children along with it.
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.XtraBars
Imports NorsaNia
Imports StrExtensiones

Public Class __ParametrosFormulario
  Inherits __Maestro

#Region "Referencia a la clase base"
  Private _Auth As __Auth
  ''' <summary>
  ''' Set by WinPantallaMaestro. TratamientoParametros reads its MdiParent, so the screen must be
  ''' open before children are processed.
  ''' </summary>
  Private _baseForm As FMaestro
#End Region

#Region "funciones sobrecargadas de la clase __Maestro"

  Public Sub New(auth_ As __Auth)

    '---- Lo primero siempre que deriva de __Maestro ----
    MyBase.New(auth_.Conexion, "ParametrosFormulario",
               __Maestro.Crear_DD("S_ParametrosFormulario", "FR", "IdParamFormulario", "", "Nombre",
                                  "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                  "UsuarioAnulacion", "FechaAnulacion", "Observacion"),
               "ParametrosFormulario")
    '----------------------------------------------------
    _Auth = auth_

  End Sub

  Public Overrides Function WinPantallaMaestro(Optional FormPadre As Form = Nothing, Optional Filtro As String = "") As Form

    _baseForm = WinForm_Maestro(FormPadre, Filtro)

    If _baseForm.FormularioRecienCreado Then
      _baseForm.Barras.Crear_BarButtonItem(0, "BBI_ParametrosHijos", 1000, "Parámetros Hijos", AddressOf BBI_ParametrosHijos_ItemClick, "", Nothing, Nothing, BarItemPaintStyle.CaptionGlyph, True, Nothing)
    End If

    _baseForm.Mostrar()

    Return _baseForm

  End Function

  ''' <summary>
  ''' Children are deleted first, and the row only if that succeeded.
  ''' </summary>
  Public Overrides Function Borrar(Id As Integer) As Boolean
    Return If(BorrarParametrosHijos(Id), MyBase.Borrar(Id), False)
  End Function

  Public Overrides Function Borrar(Codigo As String) As Boolean
    Return If(BorrarParametrosHijos(Me.DimeId(Codigo)), MyBase.Borrar(Codigo), False)
  End Function

  Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean

    Dim id As Integer = Me.DimeId(Codigo)

    Dim OK As Boolean = MyBase.BorrarWin(Codigo, Preguntar)
    If OK Then BorrarParametrosHijos(id)

    Return OK

  End Function

  Public Overrides Function BorrarWin(Id As Integer, Optional Preguntar As Boolean = True) As Boolean

    Dim LaId = Id

    Dim OK As Boolean = MyBase.BorrarWin(Id, Preguntar)
    If OK Then BorrarParametrosHijos(LaId)

    Return OK

  End Function

  Public Overrides Function Borrar_C(CondicionUnica As String) As Boolean

    ' Hechos starts as 0, so the NOT IN list is never empty. If the condition matches ids 4 and 9,
    ' the loop clears the children of 4, then of 9, then gets 0 and stops.
    Dim Hechos As String = "0"
    Dim id As Integer = Me.DimeId_C(CondicionUnica)
    Do While id <> 0
      ' The first failed child deletion returns False and leaves the matching rows in place.
      If Not BorrarParametrosHijos(id) Then Return False
      Hechos &= "," & id.ToString
      id = Me.DimeId_C("(" & CondicionUnica & ") AND IdParamFormulario NOT IN (" & Hechos & ")")
    Loop
    Return MyBase.Borrar_C(CondicionUnica)

  End Function

  Private Function BorrarParametrosHijos(IdParametro As Integer) As Boolean
    ' Id 0 means no row was found, so there is nothing to remove.
    If IdParametro = 0 Then Return True
    Dim strCondicion As String = "IdPadre = " & IdParametro
    ' Goes through _Auth.ParametrosFormulario.Borrar_C rather than MyBase, so that object's own
    ' Borrar_C handles the child rows.
    Dim OK As Boolean = _Auth.ParametrosFormulario.Borrar_C(strCondicion)
    Return OK
  End Function


#End Region

#Region "Funciones privadas de la clase"

  '++++++++++ parámetros hijos ++++++++++

  Private Sub BBI_ParametrosHijos_ItemClick(sender As Object, e As ItemClickEventArgs)

    Dim miIdParametroFormulario As Integer = _baseForm.DimeIdSeleccionado(False)

    If miIdParametroFormulario = 0 Then
      DevExpress.XtraEditors.XtraMessageBox.Show("Seleccione un parámetro de formulario o clase")
      Exit Sub
    End If

    ' Child rows are stored under the same form as their parent, so the form id is read from the
    ' selected row.
    Dim IdFormulario As Integer = Me.ValorCampo_s(miIdParametroFormulario, "IdFormulario").A_Integer
    TratamientoParametros(miIdParametroFormulario, IdFormulario)

  End Sub

  ''' <summary>
  ''' Same sync as the one in __Formularios, but for the type in the parent row's Tipo column. Rows
  ''' are keyed by IdPadre and Orden.
  ''' </summary>
  Public Sub TratamientoParametros(Id As Integer, IdFormulario As Integer)

    Try

      Dim result As Object() = Me.ValorCampos(Id, "Assembly,Tipo")
      Dim assembly As String = result(0).ToString
      Dim strTipo As String = result(1).ToString

      Dim oAssembly As Assembly = _Auth.DameAssembly(assembly)
      Dim tipo As Type = _Auth.DameTipoClase(oAssembly, strTipo)
      Dim constructor As MethodBase = _Auth.DameConstructorInfo(tipo, 0)

      Dim parameters As ParameterInfo() = constructor.GetParameters

      Dim param As ParameterInfo
      Dim Orden As Integer = 0

      For Each param In parameters
        Orden += 1

        Dim condicion As String = "IdPadre=" & Id.ToString & " AND Orden=" & Orden.ToString
        Dim partes() As String = param.ParameterType.Assembly.Location.Split("\"c, "/"c)
        Dim assembly_File As String = partes(partes.Length - 1)

        If _Auth.ParametrosFormulario.NumeroRegistros(condicion) = 0 Then
          _Auth.ParametrosFormulario.Nuevo({"IdFormulario", "IdPadre", "Assembly", "Tipo", "Opcional", "Orden"},
                                           {IdFormulario, Id, assembly_File, param.ParameterType.FullName, param.IsOptional, Orden})
        Else
          Dim idParam As Integer = _Auth.ParametrosFormulario.DimeId_C(condicion)
          ' Existing child rows also get their IdFormulario rewritten, which keeps them under the
          ' parent's form.
          _Auth.ParametrosFormulario.Actualizar(idParam, {"IdFormulario", "Assembly", "Tipo"}, {IdFormulario, assembly_File, param.ParameterType.FullName})
        End If

      Next

      ' Children whose position is beyond the constructor's parameter count are deleted. A type
      ' with no parameters loses all its children, and no screen opens.
      Dim condi As String = "IdFormulario=" & IdFormulario.ToString & " AND IdPadre = " & Id.ToString & " AND Orden > " & Orden.ToString

      _Auth.ParametrosFormulario.Borrar_C(condi)

      If Orden > 0 Then
        ' A separate instance opens the children, so this instance's _baseForm still refers to the
        ' current screen.
        Dim aux As New __ParametrosFormulario(_Auth)
        Dim miFiltro As String = aux.AliasTabla(True) & "IdPadre=" & Id.ToString
        aux.WinPantallaMaestro(_baseForm.MdiParent, miFiltro)
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    End Try

  End Sub


#End Region

End Class
