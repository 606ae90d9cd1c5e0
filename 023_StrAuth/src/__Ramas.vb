' Manages Ramas rows through the __Maestro base and keeps two dependent tables in step: RamasRol
' and ParametrosRama rows with the same IdRama are deleted along with a branch.
' TratamientoParametros runs after a branch is created or edited with an OK result, or when the
' toolbar button is pressed. It reads the Formularios row linked by IdFormulario, reflects the
' named method's parameters, syncs one top-level ParametrosRama row per parameter and opens a grid
' of them. ActualizarArbolHijos copies a branch's IdArbol down through each descendant reached via
' IdRamaPadre.
Imports NorsaNia
Imports StrExtensiones
Imports SW
Imports DevExpress.XtraEditors

Public Class __Ramas
  Inherits __Maestro

#Region "DECLARACIONES"

  Private ReadOnly _Auth As StrAuth.__Auth    'añado esto apra los Parametros
  ''' <summary>
  ''' Holds the form from the latest WinPantallaMaestro call; the toolbar handler reads the selected
  ''' Id from it.
  ''' </summary>
  Private _baseForm As FMaestro

#Region "Contructors"
  Public Sub New(auth_ As StrAuth.__Auth)
    MyBase.New(auth_.Conexion, "Ramas",
               Crear_DD("S_Ramas", "RA", "IdRama", "", "Nombre",
                        "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                        "Observacion",
                        False, 15),
                        "Ramas", 0, __Conexion.BasesDeDatos.Superior)

    _Auth = auth_
  End Sub

#End Region

#End Region


  Public Overrides Function WinPantallaMaestro(Optional FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
    _baseForm = WinForm_Maestro(FormPadre, Filtro, False)
    ' The button is added only on a freshly created form, so showing the form again does not
    ' duplicate it.
    If _baseForm.FormularioRecienCreado Then
      _baseForm = CType(MyBase.WinPantallaMaestro(FormPadre, Filtro), FMaestro)
      Dim BBI_Parametros = New DevExpress.XtraBars.BarButtonItem
      BBI_Parametros.Caption = "Parámetros Rama"
      AddHandler BBI_Parametros.ItemClick, AddressOf BBI_Parametros_ItemClick
      _baseForm.Z_BarManager.Bars(0).ItemLinks.Add(BBI_Parametros, True)
    End If

    _baseForm.Mostrar()
    Return _baseForm
  End Function


  ''' <summary>
  ''' NuevoId is ByRef, so after an OK result it holds the new row's Id and parameter rows are
  ''' generated for that row straight away.
  ''' </summary>
  Public Overrides Function WinPantallaNuevo(Optional ByRef NuevoId As Integer = -1, Optional ByRef CodigoNuevo As String = "", Optional Tabs() As String = Nothing, Optional CamposTab() As String = Nothing, Optional Filtro As String = "") As DialogResult
    Dim r_ = MyBase.WinPantallaNuevo(NuevoId, CodigoNuevo, Tabs, CamposTab, Filtro)

    If r_ = DialogResult.OK Then Me.TratamientoParametros(NuevoId)

    Return r_
  End Function


  ''' <summary>
  ''' Parameter rows are regenerated only on OK. An error in that step is shown, and the dialog
  ''' result is still returned.
  ''' </summary>
  Public Overrides Function WinPantallaEditar(ByRef Id As Integer, Optional Filtro As String = "") As DialogResult
    Dim r_ = MyBase.WinPantallaEditar(Id, Filtro)
    Try
      If r_ = DialogResult.OK Then Me.TratamientoParametros(Id)
      Return r_
    Catch ex As Exception
      Util.MostrarError(ex)
      Return r_

    End Try
  End Function

  Private Sub BBI_Parametros_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    Dim Id = _baseForm.DimeIdSeleccionado()


    If Id = 0 Then
      XtraMessageBox.Show("Seleccione una rama")
      Exit Sub
    End If


    Me.TratamientoParametros(Id)


  End Sub


  ''' <summary>
  ''' Both dependent deletes run before the base delete. Because VB And does not short-circuit, both
  ''' are attempted even if the first fails, and the branch row is kept unless both succeed.
  ''' </summary>
  Public Overrides Function Borrar(Codigo As String) As Boolean
    If Me.BorrarRamasRol(Me.DimeId(Codigo)) = True _
    And Me.BorrarParametrosRama(Me.DimeId(Codigo)) = True Then
      Return MyBase.Borrar(Codigo)
    Else
      Return False
    End If
  End Function

  Public Overrides Function Borrar(Id As Integer) As Boolean
    If Me.BorrarRamasRol(Id) = True _
      And Me.BorrarParametrosRama(Id) = True Then
      Return MyBase.Borrar(Id)
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' The Id is captured before the base delete. The dependent rows are removed only after the base
  ''' reports success, and their results do not affect the return value.
  ''' </summary>
  Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
    Dim r_ As Boolean
    Dim id_ = Me.DimeId(Codigo)
    r_ = MyBase.BorrarWin(Codigo, Preguntar)
    If r_ Then
      Me.BorrarRamasRol(id_)
      Me.BorrarParametrosRama(id_)
    End If

    Return r_
  End Function

  Public Overrides Function BorrarWin(Id As Integer, Optional Preguntar As Boolean = True) As Boolean
    Dim r_ = MyBase.BorrarWin(Id, Preguntar)
    If r_ Then
      Me.BorrarRamasRol(Id)
      Me.BorrarParametrosRama(Id)
    End If
    Return r_
  End Function

  ''' <summary>
  ''' As in Borrar, And makes both dependent deletes run before the result is tested.
  ''' </summary>
  Public Overrides Function Borrar_C(CondicionUnica As String) As Boolean
    Dim id_ = Me.DimeId_C(CondicionUnica)

    If Me.BorrarRamasRol(id_) And Me.BorrarParametrosRama(id_) Then
      Return MyBase.Borrar_C(CondicionUnica)
    End If

    Return False
  End Function


  ''' <summary>
  ''' Builds "IdRama = n" and hands it to the shared RamasRol instance on _Auth; the Boolean it
  ''' returns gates the Borrar overloads.
  ''' </summary>
  Private Function BorrarRamasRol(IdRama As Integer) As Boolean
    Dim condicion = "IdRama = " & IdRama
    Dim r_ = Me._Auth.RamasRol.Borrar_C(condicion)
    Return r_
  End Function

  ''' <summary>
  ''' The condition filters only on IdRama, not IdPadre, so nested parameter rows of the branch
  ''' match it as well as top-level ones.
  ''' </summary>
  Private Function BorrarParametrosRama(IdRama As Integer) As Boolean
    Dim condicion = "IdRama = " & IdRama

    Dim r_ = Me._Auth.ParametrosRama.Borrar_C(condicion)
    Return r_

  End Function

  ''' <summary>
  ''' Looks up the branch's IdFormulario and exits quietly if that Formularios row does not exist.
  ''' It then loads the row's Assembly, Clase and Metodo and resolves the class by reflection.
  ''' Ventana becomes the parent passed to the grid that is opened at the end.
  ''' </summary>
  Public Sub TratamientoParametros(Id As Integer, Optional Ventana As System.Windows.Forms.Form = Nothing)
    Try

      Dim IdFormulario = Me.ValorCampo(Id, "IdFormulario").ToString.A_Integer
      If Me._Auth.Formularios.Existe(IdFormulario) = False Then Exit Sub
      Dim objs = Me._Auth.Formularios.ValorCampos(IdFormulario, "Assembly,Clase,Metodo")
      Dim AssemblyFormulario_ = objs(0).ToString
      Dim Clase_ = objs(1).ToString
      Dim Metodo_ = objs(2).ToString
      Dim asem_ = Me._Auth.DameAssembly(AssemblyFormulario_)
      Dim tipo_ = Me._Auth.DameTipoClase(asem_, Clase_)

      Dim met_ As Reflection.MethodBase
      Dim parm As Reflection.ParameterInfo()
      ' GetMethod throws when several overloads share the name, and returns Nothing when none
      ' matches, which makes GetParameters throw. In either case the fallback asks
      ' _Auth.DameParametrosMetodo for the parameter list.
      Try
        met_ = tipo_.GetMethod(Metodo_)
        parm = met_.GetParameters

      Catch ex As Exception
        parm = Me._Auth.DameParametrosMetodo(tipo_, Metodo_)

      End Try


      Dim numOrden As Integer = 1
      Dim c_ = 0

      ' Each parameter maps to one top-level row (no IdPadre) keyed by IdRama and its 1-based
      ' position in Orden. An existing row keeps its configured values; only Assembly and Tipo
      ' are refreshed.
      For Each p_ In parm
        Dim Condicion As String
        c_ = c_ + 1
        ' A NULL IdPadre and 0 both count as top level, so nested rows are never matched here. For
        ' example, branch 9 and the second parameter give "IdRama=9 AND (IdPadre IS NULL OR
        ' IdPadre = 0) AND Orden=2".
        Condicion = "IdRama=" & Id & " AND (IdPadre IS NULL OR IdPadre = 0) AND Orden=" & c_
        Dim a_ = p_.ParameterType.Assembly.Location.Split("\"c, "/"c)
        Dim assembly_ = a_(a_.Length - 1)  'nombre del assembl donde esta la clase
        If _Auth.ParametrosRama.NumeroRegistros(Condicion) = 0 Then
          Dim campos_ = {"IdRama", "Assembly", "Tipo", "Opcional", "Orden"}
          Dim valores = {Id, assembly_, p_.ParameterType.FullName, p_.IsOptional, c_}
          Me._Auth.ParametrosRama.Nuevo(campos_, valores)
        Else
          Dim idp_ = Me._Auth.ParametrosRama.DimeId_C(Condicion)
          Dim campos_ = {"Assembly", "Tipo"}
          Dim valores = {assembly_, p_.ParameterType.FullName}
          Me._Auth.ParametrosRama.Actualizar(idp_, campos_, valores)
        End If
      Next

      ' c_ holds the parameter count, so with two parameters the top-level rows with Orden 3 or
      ' higher are deleted; nested rows are untouched.
      Dim Condicion_ = "IdRama=" & Id & " AND (IdPadre IS NULL OR IdPadre = 0) AND Orden > " & c_
      Me._Auth.ParametrosRama.Borrar_C(Condicion_)


      If c_ > 0 Then
        ' Each {0} is replaced by AliasTabla(False), so every field in the filter is qualified
        ' with the table alias.
        Dim Filtro = String.Format("{0}.IdRama=" & Id & " AND ({0}.IdPadre IS NULL OR {0}.IdPadre = 0)", Me._Auth.ParametrosRama.AliasTabla(False))
        Me._Auth.ParametrosRama.WinPantallaMaestro(Ventana, Filtro)
      End If
    Catch ex As Exception
      Util.MostrarError(ex)
    End Try
  End Sub


  ''' <summary>
  ''' Reads the branch's IdArbol and, when it is positive, sets it on each row whose IdRamaPadre is
  ''' this branch, then recurses into that row. The whole subtree therefore ends with the same
  ''' IdArbol. A non-positive IdArbol changes nothing and returns True. On an error, the message is
  ''' shown and False is returned, while updates already made stay in place.
  ''' </summary>
  Public Function ActualizarArbolHijos(IdPadre As Integer) As Boolean
    Try
      Dim IdArbol = Me._Auth.DB.A_Integer(Me.ValorCampo(IdPadre, "IdArbol"))
      If IdArbol > 0 Then
        Dim Condicion = "IdRamaPadre=" & IdPadre
        Dim DT_ As DataTable = Me.DataTable("IdRama", Condicion)
        Dim idr_ As Integer
        For Each r_ As DataRow In DT_.Rows
          idr_ = Me._Auth.DB.A_Integer(r_("IdRama"))
          Me.Actualizar(idr_, {"IdArbol"}, {IdArbol})
          Me.ActualizarArbolHijos(idr_)
        Next
      End If

      Return True

    Catch ex As Exception
      Util.MostrarError(ex)
      Return False


    End Try
  End Function

End Class
