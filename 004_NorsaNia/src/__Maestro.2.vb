Imports DorraLor.ClXtraEditors
Imports StrLib
Imports SL
Imports SL.__DB
Imports SW.__DB
Imports System.Windows.Forms
Imports DorraLor


Partial Public Class __Maestro

  Private ReadOnly _MinutosActualizarDatos As Integer
  Private _BorrarCacheDatos As Boolean
  Private _BorrarCacheLista As Boolean

  ''' <summary>
  ''' Devuelve DataTable con todos los campos e informaciones extra
  ''' </summary>
  Public Function DataTable_Campos(Campos() As String, Optional condicion As String = "{OmitirAnulados}", Optional orden As String = "{CampoNombre}", Optional Reiniciar As Boolean = False) As DataTable
    _ReemplazarCamposMaestro(condicion, orden)

    If Campos Is Nothing Then
      ' With no field list this path filters and sorts the cached full table in memory, so the
      ' condition and order must be DataView expression syntax; the other branch sends them to the
      ' database as SQL.
      Dim vista As New DataView(Me.DT(Reiniciar, "*"))
      If orden <> "" Then vista.Sort = orden
      If condicion <> "" Then vista.RowFilter = condicion
      If Campos Is Nothing Then
        Return vista.ToTable
      Else
        Return vista.ToTable(True, Campos)
      End If
    Else

      Dim CamposSelect As String = ""
      ' Empty entries are skipped, e.g. {"A", "", "B"} gives "A,B"; if all are empty the query
      ' selects "*".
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

      ' This branch queries through CalculaDT and does not use the DT cache.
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
    ' Zero minutes or the force flag bypasses the DT cache and sends the built statement straight
    ' to the database.
    If Me._MinutosActualizarDatos = 0 Or forzarDatatableDirecto Then
      Dim consulta As String
      Campos = _ReemplazaCamposMaestro(Campos)
      _ReemplazarCamposMaestro(Condicion, Orden)
      If Campos = "" Then
        Campos = "*"
      End If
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
      ' "*" or empty passes Nothing, so DataTable_Campos reads the cached full table instead of
      ' querying.
      If Campos = "*" Or Campos = "" Then
        CamposArray = Nothing
      Else
        CamposArray = Campos.Split(",")
      End If

      Return Me.DataTable_Campos(CamposArray, Condicion, Orden, reiniciarCache)
    End If

  End Function


  ''' <summary>
  ''' Devuelve DataTable con campos Codigo y Nombre
  ''' </summary>
  Public Function DataTable_CodigoNombre(Optional Condicion As String = "{OmitirAnulados}", Optional Orden As String = "{CampoCodigo}", Optional Reiniciar As Boolean = False, Optional CamposForzados As String = "") As DataTable
    Dim CamposArray() As String

    If CamposForzados = "" Then

      'carga los campos clave (codigo, nombre, id, etc)
      CamposArray = CamposCodigo

      Dim ub As Integer = CamposArray.GetUpperBound(0)

      If Me.CampoNombre <> "" Then
        ' ReDim Preserve allocates a new array and copies into it, so CamposCodigo itself is not
        ' extended.
        ReDim Preserve CamposArray(ub + 1)
        CamposArray(ub + 1) = Me.CampoNombre
      End If

    Else
      CamposForzados = _ReemplazaCamposMaestro(CamposForzados)
      CamposArray = CamposForzados.Split(",")
    End If

    ' The Id column goes last, e.g. code fields {"A"} plus the name and Id columns give {"A",
    ' name, Id}.
    If _masterData.CampoId <> "" Then

      ReDim Preserve CamposArray(CamposArray.GetUpperBound(0) + 1)
      CamposArray(CamposArray.GetUpperBound(0)) = Me.CampoId
      Return DataTable_Campos(CamposArray, Condicion, Orden, Reiniciar)

    Else
      Return DataTable_Campos(CamposArray, Condicion, Orden, Reiniciar)

    End If

  End Function

  Public ReadOnly Property DtLista(Optional Reiniciar As Boolean = False,
                                   Optional InstruccionSql As String = "") As DataTable
    Get
      If _BorrarCacheLista Then
        Reiniciar = True
      End If

      If InstruccionSql = "" Then
        Return DT(Reiniciar)
      Else

        ' The list cache is keyed by the exact statement text and holds one result only.
        If Reiniciar = True OrElse _cachedList Is Nothing OrElse _cachedListSql <> InstruccionSql Then
          _cachedListSql = ""
          _cachedList = Nothing
          'calcula _cachedList
          _cachedList = CalculaDT(InstruccionSql)
          If _cachedList IsNot Nothing Then
            _cachedListSql = InstruccionSql
          End If
          ' The list flag is cleared only on this branch; a call without a statement passes it to
          ' DT but leaves it set, so reloads keep being forced until a call with a statement is
          ' made.
          _BorrarCacheLista = False
        End If

        Return _cachedList

      End If


    End Get
  End Property

  Public ReadOnly Property DtLista(Filtro As String) As DataTable
    Get
      Return DT(False, "*", Filtro)
    End Get
  End Property


  ''' <summary>
  ''' Devuelve DataV$ie$ con toda la tabla
  ''' </summary>
  Public ReadOnly Property DV(Campos As String, RowFilter As String, Optional Sort As String = "") As DataView
    Get
      Dim d As DataTable = DT(False, Campos)

      ' DefaultView belongs to the cached table that DT returns, so setting RowFilter and Sort
      ' here also changes the view seen by any other caller holding that same table.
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
  Private _cachedDataFields As String
  Private _cachedDataCondition As String
  Private _cachedDataOrder As String

  Public ReadOnly Property DT(Optional Reiniciar As Boolean = False,
                              Optional Campos As String = "*",
                              Optional Condicion As String = "",
                              Optional Orden As String = "") As DataTable
    Get
      Campos = ReemplazaVariablesSql(Campos)
      Condicion = ReemplazaVariablesSql(Condicion)
      ' The row-level condition is appended after substitution, so it is part of the cache key and
      ' of every query made through DT.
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
      ' Zero minutes turns caching off, so every read queries the database.
      If Me._MinutosActualizarDatos = 0 Then
        Reiniciar = True
      End If
      ' The cache also expires once more than _MinutosActualizarDatos minutes have passed since
      ' the last load, measured on the local clock; with 5, a load at 10:00 is reused until more
      ' than 5 minutes have gone by.
      If DateDiff(DateInterval.Minute, _FechaCargaDatos, FechaSistema(False)) > Me._MinutosActualizarDatos Then
        Reiniciar = True
      End If

      ' Only one table is kept, keyed by the resolved fields, condition and order, so two callers
      ' alternating between different queries reload on every call.
      If Reiniciar = True OrElse _cachedData Is Nothing OrElse _cachedDataFields <> Campos OrElse _cachedDataCondition <> Condicion OrElse _cachedDataOrder <> Orden Then
        If Campos = "" Then Campos = "*"
        ' The key and the table are cleared before querying, so if CalculaDT throws, the next call
        ' finds no cache and queries again.
        _cachedDataFields = ""
        _cachedDataCondition = ""
        _cachedDataOrder = ""
        _cachedData = Nothing
        'calcula _cachedData
        _cachedData = CalculaDT(Campos, Me.Tabla & " " & Me.AliasTabla, Condicion, , Orden)
        ' The key is stored only when a table came back; a Nothing result leaves the key empty so
        ' the next call retries.
        If _cachedData IsNot Nothing Then
          _cachedDataFields = Campos
          _cachedDataCondition = Condicion
          _cachedDataOrder = Orden
        End If
        Me._BorrarCacheDatos = False
        ' The load time is reset even when the result is Nothing.
        _FechaCargaDatos = FechaSistema(False)
      End If

      Return _cachedData

    End Get
  End Property

  Public ReadOnly Property FechaSistema(FechaDelServidorSql As Boolean) As Date
    Get
      Try

        ' Any failure or empty result falls back to the local clock, so callers cannot tell which
        ' source they got.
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

  Public Overridable Function WinForm_EdicionRelleno(ff As FEdicion) As Boolean
    'puede ser sobreescrito por los maestros que necesiten codigo previo a abrir
    Return True
  End Function
  'Objeto formulario de edición
  Private _WinForm_Edicion As FEdicion
  Public ReadOnly Property WinForm_Edicion As FEdicion
    Get
      Return _WinForm_Edicion
    End Get
  End Property

  Public Overridable Function WinPantallaEditar(ByRef Id As Integer, Optional Filtro As String = "") As System.Windows.Forms.DialogResult
    Return WinPantallaEditar(Id, Nothing, Nothing, Filtro)
  End Function
  Public Overridable Function WinPantallaEditar(ByRef Id As Integer, Tabs() As String, CamposTab() As String, Optional Filtro As String = "") As System.Windows.Forms.DialogResult
    Try

      Me._WinForm_Edicion = New FEdicion(Me, Id, Tabs, CamposTab, Filtro)

      Dim EsNuevo As Boolean
      ' Id 0 marks a new record.
      If Id = 0 Then
        EsNuevo = True
      Else
        EsNuevo = False
      End If

      Dim Cancelar As Boolean = False
      If EsNuevo Then
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaNuevoAntes", Me.DataRow_C(Condicion(Id)))
        ' Cancelar is checked after the handlers run; when set, no dialog is shown and Cancel is
        ' returned.
        RaiseEvent WinPantallaNuevoAntes(Me._WinForm_Edicion, Cancelar)
      Else
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaEditarAntes", Me.DataRow_C(Condicion(Id)))
        RaiseEvent WinPantallaEditarAntes(Me._WinForm_Edicion, Cancelar)
      End If

      If Not Cancelar Then
        Dim resultado As System.Windows.Forms.DialogResult = Me.WinForm_Edicion.ShowDialog()
        If EsNuevo Then
          ' For a new record the Id is read back from the form so the ByRef caller gets it; the
          ' after events fire for every dialog result, including Cancel.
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
      ' After an error the function ends without a Return, so the caller gets DialogResult.None.
      SW.Util.MostrarError(ex)
    Finally
      ' The form reference is dropped here, so WinForm_Edicion is Nothing outside this call; the
      ' after handlers get the form as an argument.
      Me._WinForm_Edicion = Nothing
    End Try
  End Function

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
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaNuevoAntes")
        RaiseEvent WinPantallaNuevoAntes(Me._WinForm_Edicion, Cancelar)
      Else
        Eventos.EjecutarEvento(Me.TipoEvento, "WinPantallaEditarAntes", Me.DataRow_C(Condicion(Codigo)))
        RaiseEvent WinPantallaEditarAntes(Me._WinForm_Edicion, Cancelar)
      End If

      If Not Cancelar Then
        Dim resultado As System.Windows.Forms.DialogResult = Me.WinForm_Edicion.ShowDialog()
        If EsNuevo Then
          ' The new code is read back from the form for the ByRef caller before the after events
          ' use it.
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
      Dim lista As String = CampoFechaCrea & "," & CampoUsuarioCrea & "," & CampoFechaModifica & "," & CampoUsuarioModifica & "," & CampoFechaAnulacion & "," & CampoUsuarioAnulacion

      ' Collapses the gaps left by unset log fields; a leading or trailing comma can remain, and
      ' if all six are empty the result is ",".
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


      If CamposTab Is Nothing Then
        ' No tab field list means every field may go on the tabs.
        CamposTab = {"*"}
      End If

      ' Only for a new record: "=" means no suffix, empty becomes "_New", any other suffix is
      ' kept. For an existing record the suffix is passed on unchanged.
      If CondicionUnica = "" Then
        If SufijoNombre = "=" Then
          SufijoNombre = ""
        ElseIf SufijoNombre = "" Then
          SufijoNombre = "_New"
        End If
      End If

      ' Empty or "*" means the fields this user may edit; "%" is the only way to ask for every
      ' column, and this order of checks keeps "*" from reaching the second test.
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
      ' Tasks are disabled on the TAREAS master itself and when no task object exists.
      If Me.NombreMaestro.ToUpper = "TAREAS" OrElse Me.Tareas Is Nothing Then
        PermitirTareas = False
      Else
        PermitirTareas = True
      End If

      Dim VL As __Vinculos
      ' A new record has no links yet, so none are loaded.
      If CondicionUnica = "" Then '  el registro será nuevo
        VL = Nothing

      Else
        If Me.TienePermiso(__Maestro.Acciones.VerVinculos) Then
          Dim CrearVinculo As Boolean = Me.TienePermiso(__Maestro.Acciones.CrearVinculos)
          Dim BorrarVinculo As Boolean = Me.TienePermiso(__Maestro.Acciones.BorrarVinculos)
          Dim IdVinculo As String
          ' The link key is the code when the master has no Id column, otherwise the Id, cut to 50
          ' characters.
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
        ' LC must already sit on a form, since FindForm is dereferenced to set the window title.
        LC.FindForm.Text = lay.Titulo
      End If
      Return lay

    Catch ex As Exception
      Throw ex
    End Try

  End Function
End Class
