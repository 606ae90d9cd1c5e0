' Maintains ParametrosRama rows through the __Maestro base. Each row describes one constructor
' parameter, and nested rows point to their parent row through IdPadre. Every delete path also
' removes the rows whose IdPadre equals the deleted Id, using the shared ParametrosRama instance
' on _Auth. The Borrar overloads do this first, and the BorrarWin overloads do it after the base
' succeeds. WinPantallaMaestro adds a "Parámetros Hijos" button whose handler calls
' TratamientoParametros. That method reflects the constructor of the type stored in the selected
' row, syncs one child row per parameter by Orden, deletes surplus children and opens a grid
' filtered to them.
Imports NorsaNia
Imports StrExtensiones
Imports SW
Imports DevExpress.XtraEditors

Public Class __ParametrosRama
  Inherits __Maestro

#Region "DECLARACIONES"

  Private _Auth As StrAuth.__Auth    'añado esto apra los Parametros
  ''' <summary>
  ''' Holds the form from the last WinPantallaMaestro call. The toolbar handler reads the selected
  ''' Id from it and TratamientoParametros uses its MdiParent, so both expect WinPantallaMaestro to
  ''' have run first.
  ''' </summary>
  Private _baseForm As FMaestro

#Region "Contructors"
  Public Sub New(auth_ As StrAuth.__Auth)
    MyBase.New(auth_.Conexion, "ParametrosRama",
        Crear_DD("S_ParametrosRama", "PR", "IdParamRama", "", "Nombre",
                 "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion",
                 "Observacion",
                 False, 0),
                 "ParametrosRama", 0, __Conexion.BasesDeDatos.Superior)

    _Auth = auth_
  End Sub

#End Region

#End Region

  Public Overrides Function WinPantallaMaestro(Optional FormPadre As System.Windows.Forms.Form = Nothing, Optional Filtro As String = "") As System.Windows.Forms.Form
    _baseForm = WinForm_Maestro(FormPadre, Filtro, False)
    ' The button is added only to a freshly created form, so showing an existing form again does
    ' not stack duplicate buttons.
    If _baseForm.FormularioRecienCreado Then
      Dim BBI_ParametrosHijos = New DevExpress.XtraBars.BarButtonItem
      BBI_ParametrosHijos.Caption = "Parámetros Hijos"
      AddHandler BBI_ParametrosHijos.ItemClick, AddressOf BBI_ParametrosHijos_ItemClick
      _baseForm.Z_BarManager.Bars(0).ItemLinks.Add(BBI_ParametrosHijos, True)
    End If
    _baseForm.Mostrar()
    Return _baseForm
  End Function

  Public Overrides Function Borrar(Id As Integer) As Boolean
    ' Children are deleted first; if that fails, the parent row is kept and False is returned.
    If Not Me.BorrarParametrosHijos(Id) Then Return False
    Return MyBase.Borrar(Id)
  End Function

  Public Overrides Function Borrar(Codigo As String) As Boolean
    ' DimeId resolves the code to an Id while the row still exists, before any delete runs.
    If Not Me.BorrarParametrosHijos(Me.DimeId(Codigo)) Then Return False
    Return MyBase.Borrar(Codigo)
  End Function

  Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
    ' The Id is captured before the base delete removes the row. Children are deleted only when
    ' the base call reports success, and their result does not change the return value.
    Dim Id = Me.DimeId(Codigo)
    Dim r_ = MyBase.BorrarWin(Codigo, Preguntar)
    If r_ Then
      Me.BorrarParametrosHijos(Id)
    End If
    Return r_
  End Function

  Public Overrides Function BorrarWin(Id As Integer, Optional Preguntar As Boolean = True) As Boolean
    Dim Id_ = Id
    Dim r_ = MyBase.BorrarWin(Id, Preguntar)
    If r_ Then
      Me.BorrarParametrosHijos(Id_)
    End If
    Return r_
  End Function


  ''' <summary>
  ''' Resolves the Id of the row matching the condition so its children can be deleted before the
  ''' row itself.
  ''' </summary>
  Public Overrides Function Borrar_C(CondicionUnica As String) As Boolean
    Dim Id = Me.DimeId_C(CondicionUnica)
    If Not Me.BorrarParametrosHijos(Id) Then Return False
    Return MyBase.Borrar_C(CondicionUnica)
  End Function

  Private Function BorrarParametrosHijos(IdParametro As Integer) As Boolean
    ' An Id of 0 is treated as nothing to delete and reports success, so the caller's own delete
    ' still proceeds.
    If IdParametro = 0 Then Return True
    Dim Condicion = "IdPadre = " & IdParametro
    ' Goes through the separate _Auth.ParametrosRama instance rather than Me; for example, Id 7
    ' gives the condition "IdPadre = 7".
    Dim r_ = Me._Auth.ParametrosRama.Borrar_C(Condicion)
    Return r_
  End Function

  Private Sub BBI_ParametrosHijos_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
    Dim Id = _baseForm.DimeIdSeleccionado()

    ' An Id of 0 from DimeIdSeleccionado is treated as no selection.
    If Id = 0 Then
      XtraMessageBox.Show("Seleccione un parámetro de rama")
      Exit Sub
    End If
    ' The row's IdRama is passed on so the generated child rows stay tied to the same branch.
    Dim IdRama As Integer = Me.ValorCampo_s(Id, "IdRama").A_Integer

    Me.TratamientoParametros(Id, IdRama)
  End Sub

  ''' <summary>
  ''' Reads Assembly and Tipo from row Id and resolves that type by reflection, returning quietly if
  ''' either lookup yields Nothing. It then takes the constructor that _Auth.DameConstructorInfo
  ''' picks for the IdFormulario of branch IdRama. Parameters are numbered 1, 2, 3… in Orden. A
  ''' missing child row is inserted with IdRama, IdPadre, Opcional and Orden, while an existing one
  ''' only has Assembly and Tipo refreshed. Exceptions are shown through Util.MostrarError instead
  ''' of propagating.
  ''' </summary>
  Public Sub TratamientoParametros(Id As Integer, IdRama As Integer)
    Try
      Dim obj_ = Me.ValorCampos(Id, "Assembly,Tipo")
      Dim Ass_ As String = obj_(0).ToString
      Dim Tipo_ As String = obj_(1).ToString

      Dim at_ As Reflection.Assembly = _Auth.DameAssembly(Ass_)
      If at_ Is Nothing Then Exit Sub

      Dim t_ As Type = Me._Auth.DameTipoClase(at_, Tipo_)
      If t_ Is Nothing Then Exit Sub

      Dim cInfo_ = t_.GetConstructors()
      Dim IdFormulario = Me._DB.A_Integer(Me._Auth.Ramas.ValorCampo(IdRama, "IdFormulario"))
      Dim constr_ = Me._Auth.DameConstructorInfo(t_, IdFormulario)
      Dim parms = constr_.GetParameters
      Dim c_ = 0

      For Each p_ In parms
        c_ = c_ + 1
        Dim condicion = "IdPadre=" & Id & " AND Orden=" & c_
        ' Keeps only the file name of the parameter type's assembly location, splitting on both
        ' slash kinds; for example, "C:\app\Lib.dll" gives "Lib.dll".
        Dim a_ = p_.ParameterType.Assembly.Location.Split("\"c, "/"c)
        Dim assembly_ = a_(a_.Length - 1)  'nombre del assembl donde esta la clase
        If _Auth.ParametrosRama.NumeroRegistros(condicion) = 0 Then
          Dim campos_ = {"IdRama", "IdPadre", "Assembly", "Tipo", "Opcional", "Orden"}
          Dim valores = {IdRama, Id, assembly_, p_.ParameterType.FullName, p_.IsOptional, c_}
          Me._Auth.ParametrosRama.Nuevo(campos_, valores)
        Else
          Dim idp_ = Me._Auth.ParametrosRama.DimeId_C(condicion)
          Dim campos_ = {"Assembly", "Tipo"}
          Dim valores = {assembly_, p_.ParameterType.FullName}
          Me._Auth.ParametrosRama.Actualizar(idp_, campos_, valores)
        End If
      Next
      ' After the loop, c_ equals the parameter count. For a three-parameter constructor, children
      ' of this parent with Orden 4 or above are deleted, which removes rows left from a longer
      ' signature.
      Dim cond_ = "IdRama=" & IdRama & " AND IdPadre = " & Id &
                   " AND Orden > " & c_
      Me._Auth.ParametrosRama.Borrar_C(cond_)
      '-------------
      '-- Ampliar con PArámetrosHijos el hijo que sea una Rama
      '-----------
      If c_ > 0 Then
        Dim pr As New __ParametrosRama(Me._Auth)
        Dim filtro_ = pr.AliasTabla(True) & "IdPadre=" & Id
        pr.WinPantallaMaestro(Me._baseForm.MdiParent, filtro_)
      End If


    Catch ex As Exception
      Util.MostrarError(ex)

    End Try

  End Sub

End Class
