' Reads the master table's rows into DataTables and DataViews, and drives the record edit form and
' its field layout. DataTable queries the database directly when _MinutosActualizarDatos is zero
' or the caller forces it; otherwise it goes through DataTable_Campos, which either filters the
' cached full table from DT in memory or calls CalculaDT with a field list. DT keeps one cached
' table keyed by fields, condition and order, and reloads it when a key changes, a clear flag is
' set, or the refresh interval has passed. WinPantallaEditar creates the edit form, raises
' cancellable "before" events, shows the form modally, raises "after" events and then clears the
' form reference. WinRellenaLayout and its older variant fill a layout control with the master's
' fields, choosing a group for each field and attaching optional handlers.
Imports DorraLor.ClXtraEditors
Imports StrLib
Imports SL
Imports SL.__DB
Imports SW.__DB
Imports System.Windows.Forms
Imports DorraLor


Partial Public Class __Maestro

  ''' <summary>
  ''' Number of minutes a cached DT table may be reused. Zero forces a reload on every DT read and
  ''' sends DataTable to its direct SQL branch. As a ReadOnly field it can only be assigned in a
  ''' constructor or initializer.
  ''' </summary>
  Private ReadOnly _MinutosActualizarDatos As Integer
  ''' <summary>
  ''' When True, the next DT read reloads regardless of its keys. DT sets it back to False after
  ''' reloading.
  ''' </summary>
  Private _BorrarCacheDatos As Boolean
  ''' <summary>
  ''' Forces a reload on either DtLista branch. Only the custom SQL branch clears it, so while only
  ''' the default branch is used, every read passes Reiniciar=True to DT.
  ''' </summary>
  Private _BorrarCacheLista As Boolean

  ''' <summary>
  ''' Devuelve DataTable con todos los campos e informaciones extra
  ''' </summary>
  Public Function DataTable_Campos(Campos() As String, Optional condicion As String = "{OmitirAnulados}", Optional orden As String = "{CampoNombre}", Optional Reiniciar As Boolean = False) As DataTable
    ' Runs before both branches so that the placeholder defaults, such as "{OmitirAnulados}", are
    ' dealt with before the strings reach a DataView or a SQL statement.
    _ReemplazarCamposMaestro(condicion, orden)

    ' Nothing means all columns. The rows come from DT's cached full table and are filtered and
    ' sorted in memory, so no query is built here, although DT itself may still reload.
    If Campos Is Nothing Then
      Dim vista As New DataView(Me.DT(Reiniciar, "*"))
      ' Sort and RowFilter take DataView expression syntax, not SQL, so on this branch condicion
      ' and orden must be valid DataView expressions.
      If orden <> "" Then vista.Sort = orden
      If condicion <> "" Then vista.RowFilter = condicion
      If Campos Is Nothing Then
        ' ToTable copies the filtered and sorted rows into a new DataTable, so callers can change
        ' the result without touching the cached table.
        Return vista.ToTable
      Else
        Return vista.ToTable(True, Campos)
      End If
    Else

      ' Joins the non-empty names with commas. For example, {"Codigo","","Nombre"} gives
      ' "Codigo,Nombre", and an array of only empty strings falls back to "*".
      Dim CamposSelect As String = ""
      For n As Integer = 0 To Campos.GetUpperBound(0)
        Dim campo As String = Campos(n)
        If campo <> "" Then
          If CamposSelect = "" Then
            CamposSelect &= Campos(n)
          Else
            CamposSelect &= "," & Campos(n)
          End If
        End If
      Next
      If CamposSelect = "" Then
        CamposSelect = "*"
      End If

      ' Each part is wrapped in parentheses so that an OR inside one cannot regroup the other. For
      ' example, "A=1 OR B=2" with RlsCondicion "C=3" becomes "(A=1 OR B=2) AND (C=3)".
      If Me.RlsCondicion <> "" Then
        If condicion <> "" Then
          condicion = "(" & condicion & ") AND (" & Me.RlsCondicion & ")"
        Else
          condicion = Me.RlsCondicion
        End If
      End If
      ' This path calls CalculaDT on every request; it has no cache keyed by the requested field
      ' list.
      Return CalculaDT(CamposSelect, Tabla, condicion, , orden)
    End If

  End Function

  ''' <summary>
  ''' Devuelve DataTable con todos los campos e informaciones extra
  ''' </summary>
  Public Function DataTable(Optional Campos As String = "*",
                            Optional Condicion As String = "{OmitirAnulados}",
                            Optional Orden As String = "{CampoCodigo}",
                            Optional reiniciarCache As Boolean = False,
                            Optional forzarDatatableDirecto As Boolean = False) As DataTable
    ' `Or` evaluates both operands. Either zero minutes or the forcing flag selects the direct
    ' query, and any other case goes through DataTable_Campos and the cache.
    If Me._MinutosActualizarDatos = 0 Or forzarDatatableDirecto Then
      Dim consulta As String
      Campos = _ReemplazaCamposMaestro(Campos)
      _ReemplazarCamposMaestro(Condicion, Orden)
      If Me.RlsCondicion <> "" Then
        If Condicion <> "" Then
          ' On this branch RlsCondicion passes through ReemplazaVariablesSql before it is
          ' combined, again with both parts in parentheses.
          Condicion = "(" & Condicion & ") AND (" & ReemplazaVariablesSql(Me.RlsCondicion) & ")"
        Else
          Condicion = ReemplazaVariablesSql(Me.RlsCondicion)
        End If
      End If
      If Campos = "" Then
        Campos = "*"
      End If
      ' Pieces are concatenated exactly as given. For example, Campos "Codigo,Nombre", table
      ' "Clientes", alias "c", Condicion "c.Activo=1" and Orden "Codigo" give "SELECT
      ' Codigo,Nombre FROM Clientes c WHERE c.Activo=1 ORDER BY Codigo".
      consulta = "SELECT " & Campos & " FROM " & Me.Tabla
      Dim [ALIAS] As String = Me.AliasTabla
      If [ALIAS] <> "" Then
        consulta &= " " & [ALIAS]
      End If
      If Condicion <> "" Then
        consulta &= " WHERE " & Condicion
      End If
      If Orden <> "" Then
        consulta &= " ORDER BY " & Orden
      End If
      Return Database.DataTable(consulta)
    Else
      Dim CamposArray() As String
      ' "*" or an empty string maps to Nothing, which sends DataTable_Campos to its in-memory
      ' DataView branch. Split does not trim, so "Codigo, Nombre" yields " Nombre" as the second
      ' name.
      If Campos = "*" Or Campos = "" Then
        CamposArray = Nothing
      Else
        CamposArray = Campos.Split(",")
      End If

      ' reiniciarCache only has an effect on this cached branch; the direct query above ignores
      ' it.
      Return Me.DataTable_Campos(CamposArray, Condicion, Orden, reiniciarCache)
    End If

  End Function


  ''' <summary>
  ''' Devuelve DataTable con campos Codigo y Nombre
  ''' </summary>
  Public Function DataTable_CodigoNombre(Optional Condicion As String = "{OmitirAnulados}", Optional Orden As String = "{CampoCodigo}", Optional Reiniciar As Boolean = False, Optional CamposForzados As String = "") As DataTable
    ' Built in order: the key fields (or the forced list), then the name field, then the id field.
    Dim CamposArray() As String

    If CamposForzados = "" Then

      'carga los campos clave (codigo, nombre, id, etc)
      CamposArray = CamposCodigo

      ' ub is the last index of CamposCodigo. ReDim Preserve allocates a new array, so appending
      ' CampoNombre leaves CamposCodigo itself unchanged.
      Dim ub As Integer = CamposArray.GetUpperBound(0)

      If Me.CampoNombre <> "" Then
        ReDim Preserve CamposArray(ub + 1)
        CamposArray(ub + 1) = Me.CampoNombre
      End If

    Else
      ' Forced fields have their placeholders expanded and are split on commas without trimming.
      CamposForzados = _ReemplazaCamposMaestro(CamposForzados)
      CamposArray = CamposForzados.Split(",")
    End If

    ' The id field is appended last. For example, CamposCodigo {"Codigo"} with name "Nombre" and
    ' id "Id" gives {"Codigo","Nombre","Id"}.
    If _masterData.CampoId <> "" Then

      ReDim Preserve CamposArray(CamposArray.GetUpperBound(0) + 1)
      CamposArray(CamposArray.GetUpperBound(0)) = Me.CampoId
      ' Both branches pass a non-Nothing array, so the rows come from CalculaDT rather than from a
      ' filter over the cached full table.
      Return DataTable_Campos(CamposArray, Condicion, Orden, Reiniciar)

    Else
      Return DataTable_Campos(CamposArray, Condicion, Orden, Reiniciar)

    End If

  End Function

  ''' <summary>
  ''' Without SQL text this returns DT's cache. With SQL text it keeps a separate single-entry cache
  ''' keyed by the exact statement string.
  ''' </summary>
  Public ReadOnly Property DtLista(Optional Reiniciar As Boolean = False,
                                   Optional InstruccionSql As String = "") As DataTable
    Get
      If _BorrarCacheLista Then
        Reiniciar = True
      End If

      If InstruccionSql = "" Then
        Return DT(Reiniciar)
      Else

        ' Reloads when forced, when nothing is cached, or when the SQL text differs. The
        ' comparison is exact, so a difference in whitespace alone also triggers a reload.
        If Reiniciar = True OrElse _cachedList Is Nothing OrElse _cachedListSql <> InstruccionSql Then
          ' The key is cleared before computing. If CalculaDT returns Nothing, the key stays empty
          ' and the next read tries again.
          _cachedListSql = ""
          _cachedList = Nothing
          'calcula _cachedList
          _cachedList = CalculaDT(InstruccionSql)
          If _cachedList IsNot Nothing Then
            _cachedListSql = InstruccionSql
          End If
          _BorrarCacheLista = False
        End If

        Return _cachedList

      End If


    End Get
  End Property

  Public ReadOnly Property DtLista(Filtro As String) As DataTable
    Get
      ' Filtro becomes DT's condition and so part of its cache key. A call with a different filter
      ' therefore replaces the cached table that other DT callers share.
      Return DT(False, "*", Filtro)
    End Get
  End Property


  ''' <summary>
  ''' Devuelve DataV$ie$ con toda la tabla
  ''' </summary>
  Public ReadOnly Property DV(Campos As String, RowFilter As String, Optional Sort As String = "") As DataView
    Get
      ' Uses DT with no condition and shares its cache. Asking for different Campos than the
      ' cached ones reloads DT's table.
      Dim d As DataTable = DT(False, Campos)

      ' DefaultView belongs to the cached table, so the RowFilter and Sort set here stay on that
      ' view for anyone else using the same table, until they are changed or DT loads a new table.
      ' Both take DataView expression syntax.
      Dim DW As DataView = d.DefaultView
      DW.RowFilter = RowFilter
      DW.Sort = Sort

      Return DW
    End Get
  End Property
  ''' <summary>
  ''' Devuelve DataTable con tod0s los campos en función del filtro, para los informes vincula datos
  ''' </summary>
  Private _cachedData As DataTable
  ''' <summary>
  ''' Key parts of the DT cache. They stay empty when a load returned Nothing, so the next
  ''' comparison fails and the load is attempted again.
  ''' </summary>
  Private _cachedDataFields As String
  Private _cachedDataCondition As String
  Private _cachedDataOrder As String

  Public ReadOnly Property DT(Optional Reiniciar As Boolean = False,
                              Optional Campos As String = "*",
                              Optional Condicion As String = "",
                              Optional Orden As String = "") As DataTable
    Get
      ' Placeholders in all three inputs are expanded before the cache comparison, so the stored
      ' keys hold the expanded text.
      Campos = ReemplazaVariablesSql(Campos)
      Condicion = ReemplazaVariablesSql(Condicion)
      ' RlsCondicion is appended with " AND " before the comparison, so it forms part of the cache
      ' key.
      If Me.RlsCondicion <> "" Then
        If Condicion <> "" Then
          Condicion &= " AND "
        End If
        Condicion &= Me.RlsCondicion
      End If
      Orden = ReemplazaVariablesSql(Orden)

      If Me._BorrarCacheDatos Then
        Reiniciar = True
      End If
      ' Zero minutes means no reuse at all.
      If Me._MinutosActualizarDatos = 0 Then
        Reiniciar = True
      End If
      ' Uses the local clock. For example, with data loaded at 10:00 and a 5-minute setting, a
      ' read at 10:06 gives 6 > 5 and reloads, while one at 10:05 gives 5 and reuses the cache.
      If DateDiff(DateInterval.Minute, _FechaCargaDatos, FechaSistema(False)) > Me._MinutosActualizarDatos Then
        Reiniciar = True
      End If

      ' Any forced reload, missing table or change in fields, condition or order discards the
      ' cached table.
      If Reiniciar = True OrElse _cachedData Is Nothing OrElse _cachedDataFields <> Campos OrElse _cachedDataCondition <> Condicion OrElse _cachedDataOrder <> Orden Then
        ' Empty fields are turned into "*" only inside the reload, after the key comparison.
        If Campos = "" Then Campos = "*"
        _cachedDataFields = ""
        _cachedDataCondition = ""
        _cachedDataOrder = ""
        _cachedData = Nothing
        'calcula _cachedData
        _cachedData = CalculaDT(Campos, Me.Tabla & " " & Me.AliasTabla, Condicion, , Orden)
        If _cachedData IsNot Nothing Then
          _cachedDataFields = Campos
          _cachedDataCondition = Condicion
          _cachedDataOrder = Orden
        End If
        Me._BorrarCacheDatos = False
        ' The load time is stamped even when the load returned Nothing; the Nothing check above
        ' still forces another attempt on the next read.
        _FechaCargaDatos = FechaSistema(False)
      End If

      Return _cachedData

    End Get
  End Property

  ''' <summary>
  ''' False returns the local Now. True selects Database.SQL.Getdate and returns the first column,
  ''' falling back to Now when the result is Nothing or any exception occurs.
  ''' </summary>
  Public ReadOnly Property FechaSistema(FechaDelServidorSql As Boolean) As Date
    Get
      Try

        If FechaDelServidorSql Then
          Dim consulta As String
          consulta = "SELECT " & Database.SQL.Getdate
          Dim fecha() As Object = Database.DimeValorCampos(consulta)
          If fecha Is Nothing Then
            Return Now
          Else
            Return fecha(0)
          End If
        Else
          Return Now
        End If
      Catch ex As Exception
        Return Now
      End Try
    End Get
  End Property

  ''' <summary>
  ''' Returns True unless a derived master overrides it.
  ''' </summary>
  Public Overridable Function WinForm_EdicionRelleno(ff As FEdicion) As Boolean
    'puede ser sobreescrito por los maestros que necesiten codigo previo a abrir
    Return True
  End Function
  'Objeto formulario de edición
  Private _WinForm_Edicion As FEdicion
  ''' <summary>
  ''' Holds a value only while WinPantallaEditar is running; the Finally block there resets it to
  ''' Nothing.
  ''' </summary>
  Public ReadOnly Property WinForm_Edicion As FEdicion
    Get
      Return _WinForm_Edicion
    End Get
  End Property

  ''' <summary>
  ''' Integer-key entry point. Id 0 means a new record.
  ''' </summary>
  Public Overridable Function WinPantallaEditar(ByRef Id As Integer, Optional Filtro As String = "") As System.Windows.Forms.DialogResult
    Return WinPantallaEditar(Id, Nothing, Nothing, Filtro)
  End Function
  Public Overridable Function WinPantallaEditar(ByRef Id As Integer, Tabs() As String, CamposTab() As String, Optional Filtro As String = "") As System.Windows.Forms.DialogResult
    Try

      ' The form is created before the "before" events so that handlers receive it and can adjust
      ' it before it is shown.
      Me._WinForm_Edicion = New FEdicion(Me, Id, Tabs, CamposTab, Filtro)

      Dim EsNuevo As Boolean
      If Id = 0 Then
        EsNuevo = True
      Else
        EsNuevo = False
      End If

      ' Handlers may set Cancelar to True. The form is then never shown and Cancel is returned.
      Dim Cancelar As Boolean = False
      If EsNuevo Then
        ' Even for a new record, the Eventos call receives DataRow_C for the condition built from
        ' Id 0.
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaNuevoAntes", Me.DataRow_C(Condicion(Id)))
        RaiseEvent WinPantallaNuevoAntes(Me._WinForm_Edicion, Cancelar)
      Else
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaEditarAntes", Me.DataRow_C(Condicion(Id)))
        RaiseEvent WinPantallaEditarAntes(Me._WinForm_Edicion, Cancelar)
      End If

      If Not Cancelar Then
        Dim resultado As System.Windows.Forms.DialogResult = Me.WinForm_Edicion.ShowDialog()
        If EsNuevo Then
          ' For a new record, the key is read back from the form after it closes and written to
          ' the ByRef Id, so both the caller and the "after" events use the new key. This happens
          ' whatever result the dialog returned.
          Id = _WinForm_Edicion.z_Id
          Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaNuevoDespues", Me.DataRow_C(Condicion(Id)))
          RaiseEvent WinPantallaNuevoDespues(Me._WinForm_Edicion, resultado)
        Else
          Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaEditarDespues", Me.DataRow_C(Condicion(Id)))
          RaiseEvent WinPantallaEditarDespues(Me._WinForm_Edicion, resultado)
        End If
        Return resultado

      Else
        Return System.Windows.Forms.DialogResult.Cancel
      End If

    Catch ex As Exception
      ' After an error has been shown, the function ends without a Return, so the caller gets
      ' DialogResult's default value, None.
      SW.Util.MostrarError(ex)
    Finally
      ' Runs on every outcome, including cancellation and errors, so WinForm_Edicion is Nothing
      ' once the call ends.
      Me._WinForm_Edicion = Nothing
    End Try
  End Function

  ''' <summary>
  ''' String-key entry point. An empty code means a new record.
  ''' </summary>
  Public Overridable Function WinPantallaEditar(ByRef Codigo As String, Optional Filtro As String = "") As System.Windows.Forms.DialogResult
    Return WinPantallaEditar(Codigo, Nothing, Nothing, Filtro)
  End Function

  Public Overridable Function WinPantallaEditar(ByRef Codigo As String, Tabs() As String, CamposTab() As String, Optional Filtro As String = "") As System.Windows.Forms.DialogResult
    Try

      Me._WinForm_Edicion = New FEdicion(Me, Codigo, Tabs, CamposTab, Filtro)

      Dim EsNuevo As Boolean
      If Codigo = "" Then
        EsNuevo = True
      Else
        EsNuevo = False
      End If

      Dim Cancelar As Boolean = False
      If EsNuevo Then
        ' Unlike the integer variant, the new-record "before" event is raised without a data row.
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaNuevoAntes")
        RaiseEvent WinPantallaNuevoAntes(Me._WinForm_Edicion, Cancelar)
      Else
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaEditarAntes", Me.DataRow_C(Condicion(Codigo)))
        RaiseEvent WinPantallaEditarAntes(Me._WinForm_Edicion, Cancelar)
      End If

      If Not Cancelar Then
        Dim resultado As System.Windows.Forms.DialogResult = Me.WinForm_Edicion.ShowDialog()
        If EsNuevo Then
          ' The new code is read back from the form and written to the ByRef Codigo before the
          ' "after" events.
          Codigo = _WinForm_Edicion.z_Codigo
          Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaNuevoDespues", Me.DataRow_C(Condicion(Codigo)))
          RaiseEvent WinPantallaNuevoDespues(Me._WinForm_Edicion, resultado)
        Else
          Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaEditarDespues", Me.DataRow_C(Condicion(Codigo)))
          RaiseEvent WinPantallaEditarDespues(Me._WinForm_Edicion, resultado)
        End If
        Return resultado

      Else
        Return System.Windows.Forms.DialogResult.Cancel
      End If

    Catch ex As Exception
      SW.Util.MostrarError(ex)
    Finally
      Me._WinForm_Edicion = Nothing
    End Try
  End Function

  Public ReadOnly Property CamposLog As String
    Get
      ' Joins the six log field names. Because a single Replace pass turns ",,," into ",,", the
      ' loop repeats until no ",," remains. For example, with both cancellation fields empty,
      ' "FC,UC,FM,UM,," becomes "FC,UC,FM,UM,", so a trailing comma can remain.
      Dim lista As String = CampoFechaCrea & "," & CampoUsuarioCrea & "," & CampoFechaModifica & "," & CampoUsuarioModifica & "," & CampoFechaAnulacion & "," & CampoUsuarioAnulacion

      Do Until InStr(lista, ",,") = 0
        lista = lista.Replace(",,", ",")
      Loop
      Return lista
    End Get
  End Property

  ''' <summary>
  ''' Rellena un layoutControl llamado LC  -con los campos del maestro y prepara el tratamiento de los controles. Devuelve el Layout generado
  ''' </summary>
  Public Function WinRellenaLayout(LC As DevExpress.XtraLayout.LayoutControl,
                                   campos As String,
                                   camposSoloLectura As String,
                                   id As Integer,
                                   codigo As String,
                                   CondicionUnica As String,
                                   Optional Tabs() As String = Nothing,
                                   Optional CamposTab() As String = Nothing,
                                   Optional FiltroValoresPredefinidos As String = "",
                                   Optional Subrutina_TextChanged As System.EventHandler = Nothing,
                                   Optional Subrutina_Enter As System.EventHandler = Nothing,
                                   Optional Subrutina_Leave As System.EventHandler = Nothing,
                                   Optional MainMenuBar As DevExpress.XtraBars.Bar = Nothing,
                                   Optional StatusBar As DevExpress.XtraBars.Bar = Nothing,
                                   Optional ForzarSoloLectura As Boolean = False,
                                   Optional PSettings As System.Drawing.Printing.PrinterSettings = Nothing,
                                   Optional SufijoNombre As String = "",
                                   Optional RestauraLayout As Boolean = True,
                                   Optional RestauraBarra As Boolean = True,
                                   Optional CamposExcluir As String = "") As __Layout


    Try


      ' Nothing is turned into {"*"} before it reaches __Layout.
      If CamposTab Is Nothing Then
        CamposTab = {"*"}
      End If

      ' An empty CondicionUnica means a new record. There, "=" asks for no suffix, an empty suffix
      ' becomes "_New", and any other value is kept; for existing records the suffix passes
      ' through unchanged.
      If CondicionUnica = "" Then
        If SufijoNombre = "=" Then
          SufijoNombre = ""
        ElseIf SufijoNombre = "" Then
          SufijoNombre = "_New"
        End If
      End If

      ' "" or "*" take the editable fields from the permissions. The "%" check runs afterwards, so
      ' "%" from either the caller or the permissions becomes "*".
      If campos = "" Or campos = "*" Then
        campos = Me._PermisosMaestro.camposEditar
      End If
      If campos = "%" Then
        campos = "*"
      End If

      If camposSoloLectura = "" Then
        camposSoloLectura = Me._PermisosMaestro.camposSoloLectura
      End If

      Dim PermitirTareas As Boolean = True
      ' Tasks are turned off for the master named TAREAS (compared case-insensitively) and
      ' whenever Tareas is Nothing.
      If Me.NombreMaestro.ToUpper = "TAREAS" OrElse Me.Tareas Is Nothing Then
        PermitirTareas = False
      Else
        PermitirTareas = True
      End If

      Dim VL As __Vinculos
      ' Links are created only for existing records and only with the view-links permission. The
      ' create and delete permissions are passed on to __Vinculos.
      If CondicionUnica = "" Then '  el registro será nuevo
        VL = Nothing

      Else
        If Me.TienePermiso(__Maestro.Acciones.VerVinculos) Then
          Dim CrearVinculo As Boolean = Me.TienePermiso(__Maestro.Acciones.CrearVinculos)
          Dim BorrarVinculo As Boolean = Me.TienePermiso(__Maestro.Acciones.BorrarVinculos)
          Dim IdVinculo As String
          ' The link key is the code when there is no id field and the id otherwise. It is cut to
          ' 50 characters, so a 60-character code keeps its first 50.
          If Me.CampoId = "" Then
            IdVinculo = codigo.ToString
          Else
            IdVinculo = id.ToString
          End If
          If IdVinculo.Length > 50 Then
            IdVinculo = IdVinculo.Substring(0, 50)
          End If

          VL = New __Vinculos(Me.Database, Nothing, "M_" & Me.NombreMaestro, IdVinculo, CrearVinculo, BorrarVinculo, "UT_Vinculos", "{RutaVinculos}")
        Else
          VL = Nothing
        End If


      End If

      ' __Layout receives every setting resolved above; its title is then copied to the hosting
      ' form.
      Dim lay As New __Layout(Me, LC, campos, camposSoloLectura, Tabs, CamposTab, CondicionUnica,
                 FiltroValoresPredefinidos,
                 Subrutina_TextChanged,
                 Subrutina_Enter,
                 Subrutina_Leave,
                 MainMenuBar,
                 StatusBar,
                 PSettings,
                 ForzarSoloLectura,
                 SufijoNombre,
                 RestauraLayout,
                 RestauraBarra,
                 CamposExcluir,
                 PermitirTareas,
                 VL)

      If lay IsNot Nothing Then
        LC.FindForm.Text = lay.Titulo
      End If
      Return lay

    Catch ex As Exception
      ' Errors are rethrown to the caller; unlike WinPantallaEditar, nothing is shown here.
      Throw ex
    End Try

  End Function
  ''' <summary>
  ''' OBSOLETO Rellena un layoutControl llamado LC  -con los campos del maestro y prepara el tratamiento de los controles. Devuelve True al terminar
  ''' </summary>
  Public Function WinRellenaLayout_OLD(LC As DevExpress.XtraLayout.LayoutControl,
                                   Codigo As String,
                                   Optional Campos As String = "",
                                   Optional Filtro As String = "",
                                   Optional ByRef Condi As String = "",
                                   Optional ByRef CamposEvdebex As SL.__DB.__Info.EvdebexCampos() = Nothing,
                                   Optional ByRef Titulo As String = "",
                                   Optional Subrutina_TextChanged As System.EventHandler = Nothing,
                                   Optional Subrutina_Enter As System.EventHandler = Nothing,
                                   Optional Subrutina_Leave As System.EventHandler = Nothing) As Boolean

    Try

      If Campos = "" Then
        Campos = "*"
      End If

      ' Without an id field, Id stays 0. With one, an existing record's id is looked up from its
      ' code through DimeId.
      Dim Id As Integer = 0
      Dim EsNuevo As Boolean
      If Me.CampoId = "" Then
        If Codigo = "" Then
          EsNuevo = True
        Else
          EsNuevo = False
          Id = 0
        End If
      Else 'hay campoID y Codigo

        If Codigo = "" Then
          EsNuevo = True
        Else
          Id = DimeId(Codigo)
          EsNuevo = False
        End If
      End If

      ' The condition uses the code when there is no id field or no id was found, and the id
      ' otherwise.
      If Id = 0 Or Me.CampoId = "" Then
        Condi = Condicion(Codigo)
      Else
        Condi = Condicion(Id)
      End If
      ' Field definitions for the requested columns drive every control built in the loop below.
      CamposEvdebex = Database.Info.CamposDefinicion(Campos, Tabla)

      Dim fila As DataRow
      ' Titles are in English only when Idioma is "en". A new record has no row, and Condi is
      ' emptied, so the caller receives "".
      If EsNuevo Then 'es nuevo, lo presentamos en blanco
        Select Case Idioma
          Case "en"
            Titulo = "New item: " & DescripcionMaestro
          Case Else
            Titulo = "Nuevo registro: " & DescripcionMaestro
        End Select

        fila = Nothing
        Condi = ""
      Else
        Select Case Idioma
          Case "en"
            Titulo = "Edit item: " & DescripcionMaestro
          Case Else
            Titulo = "Edición de registro: " & DescripcionMaestro
        End Select
        If Id <> 0 And Me.CampoId <> "" Then
          Condi = Condicion(Id)
        End If


        If Codigo <> "" Then
          If Condi = "" Then
            Condi = Condicion(Codigo)
          End If
        End If

        ' The condition text is appended to the title. A missing row throws a localised exception,
        ' which the Catch rethrows.
        Titulo &= "  -  " & Condi
        fila = Registro_C(Condi, , Campos)

        If fila Is Nothing Then
          Select Case Idioma
            Case "en"
              Throw New Exception("Item not found " & Condi)
            Case Else
              Throw New Exception("Registro no encontrado " & Condi)
          End Select

        End If
      End If

      Dim GrupoId As DevExpress.XtraLayout.LayoutControlGroup = Nothing
      Dim Tabs As DevExpress.XtraLayout.TabbedControlGroup = Nothing
      Dim GrupoInicial As DevExpress.XtraLayout.LayoutControlGroup = Nothing
      Dim GrupoObservaciones As DevExpress.XtraLayout.LayoutControlGroup = Nothing
      Dim GrupoLogs As DevExpress.XtraLayout.LayoutControlGroup = Nothing


      ' The default groups come back through the ByRef arguments and are used as fallback targets
      ' below.
      DorraLor.ClXtraEditors.Layout.GeneraGruposPorDefecto(LC, Me.NombreMaestro, GrupoId, Tabs, GrupoInicial, GrupoObservaciones, GrupoLogs)

      For n As Integer = 0 To CamposEvdebex.GetUpperBound(0)

        Dim campoEvdebex As SL.__DB.__Info.EvdebexCampos = CamposEvdebex(n)
        Dim Campo As String = campoEvdebex.campo
        Dim Grupo As DevExpress.XtraLayout.LayoutControlGroup = Nothing

        Dim Tab As String = campoEvdebex.tab
        Dim GrupoNombre As String = campoEvdebex.grupo


        ' A group or tab named in the field definition wins. A lookup that throws is treated as
        ' not found.
        If GrupoNombre <> "" Or Tab <> "" Then
          Try
            Grupo = DorraLor.ClXtraEditors.Layout.DimeGrupo(LC.Root, Tab, GrupoNombre)

          Catch ex As Exception
            Grupo = Nothing
          End Try
        End If


        ' Fallback by field name: key and name fields go to the id group, observations to their
        ' group, the six log fields to the logs group, and everything else to the initial group.
        ' Select Case takes the first matching case.
        If Grupo Is Nothing Then
          Select Case Campo.ToUpper

            Case Me.CampoNombre.ToUpper, Me.CampoCodigo.ToUpper, Me.CampoId.ToUpper
              Grupo = GrupoId

            Case Me.CampoObservaciones.ToUpper
              Grupo = GrupoObservaciones

            Case Me.CampoFechaCrea.ToUpper, Me.CampoUsuarioCrea.ToUpper, Me.CampoFechaModifica.ToUpper, Me.CampoUsuarioModifica.ToUpper, Me.CampoFechaAnulacion.ToUpper, Me.CampoUsuarioAnulacion.ToUpper

              Grupo = GrupoLogs

            Case Else
              Grupo = GrupoInicial

          End Select
        End If

        ' Fields listed in CamposCodigo are moved to the id group and flagged as key whatever
        ' group was chosen above. esClave only sets the flag and does not move the field.
        Dim EsClaveNovedades As Boolean = False
        For Each c As String In Me.CamposCodigo
          If c.ToUpper = Campo.ToUpper Then
            Grupo = GrupoId
            EsClaveNovedades = True
          End If
        Next

        If campoEvdebex.esClave = True Then EsClaveNovedades = True

        Dim tituloCampo As String = campoEvdebex.titulo
        If tituloCampo = "" Then
          tituloCampo = Campo
        End If
        Dim value As Object
        ' New records have no row, so every control is generated with value Nothing.
        If fila Is Nothing Then
          value = Nothing
        Else
          value = fila(Campo)
        End If
        Dim Control As Control
        Control = GeneraControl_OLD(CamposEvdebex, EsNuevo, n, value, EsClaveNovedades, Filtro)

        ' Each optional handler is attached to every generated control.
        If Subrutina_TextChanged IsNot Nothing Then
          AddHandler Control.TextChanged, Subrutina_TextChanged
        End If

        If Subrutina_Enter IsNot Nothing Then
          AddHandler Control.Enter, Subrutina_Enter
        End If

        If Subrutina_Leave IsNot Nothing Then
          AddHandler Control.Leave, Subrutina_Leave
        End If


        Dim Item As DevExpress.XtraLayout.LayoutControlItem = DorraLor.ClXtraEditors.Layout.NuevoItem(Grupo, tituloCampo, Campo, Control, n, , , , True)

        ' Fields with sqlSelectName get an extra label placed to the right of their item, wired to
        ' the editor through CargarFuncionesSqlMostrarNombre using the master's Database.
        If campoEvdebex.sqlSelectName <> "" Then

          Dim SqlLabel As Control = DorraLor.ClXtraEditors.GeneraControl(TiposEditor.Label,
                               TiposDatos.Hotel,
                               iTamaño_label:=0,
                               ValorDefecto:="",
                               Campo:=Campo,
                               MaestroRelacionado:=Me.NombreMaestro,
                               Value:="",
                               DisplayMember:="",
                               Readonly_:=False,
                               ONValues:="",
                               AllowNulls:=True,
                               Formato:="",
                               listValues:=Nothing,
                               _db:=Nothing,
                               Tabla_:="",
                               SelectFields_:="",
                               TablasFk:="",
                               PKfk:="",
                               Frase:="",
                               Labels:="",
                               n:=n)

          Dim item2 As DevExpress.XtraLayout.LayoutControlItem = DorraLor.ClXtraEditors.Layout.NuevoItem(Grupo, " ", "L_" & Campo, SqlLabel, , Item,
                          DevExpress.XtraLayout.Utils.InsertType.Right, DevExpress.XtraLayout.SizeConstraintsType.Custom, False)
          DorraLor.ClXtraEditors.CargarFuncionesSqlMostrarNombre(Control, SqlLabel, Database)
        End If

      Next


      ' Groups that received no fields are hidden so they do not appear as empty sections.
      If GrupoLogs.Items.Count = 0 Then
        GrupoLogs.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
      End If
      If GrupoObservaciones.Items.Count = 0 Then
        GrupoObservaciones.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
      End If

      ' The initial group is selected as the starting tab page of Tabs.
      Tabs.SelectedTabPage = GrupoInicial


      Return True
    Catch ex As Exception
      Throw ex
    End Try

  End Function
End Class
