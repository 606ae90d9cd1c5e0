''' <summary>
''' The tables of the framework masters (events, predefined SQL, dates, change management,
''' alternative codes, groups, tasks and permissions), checked and created with SL.__Estructura.
''' Each column is written "Nombre TIPO [longitud] [PK] [ID]".
''' </summary>
Friend Module __EstructuraFramework

    ''' <summary>
    ''' Tabla appends these to every table's own columns, so each master ends with these seven audit
    ''' fields.
    ''' </summary>
    Private ReadOnly Auditoria As String() = {"UsuarioCrea VARCHAR 25", "FechaCrea DATETIME", "UsuarioModifica VARCHAR 25", "FechaModifica DATETIME",
                                              "UsuarioAnulacion VARCHAR 25", "FechaAnulacion DATETIME", "Observaciones TEXT"}

    ''' <summary>
    ''' Adds one table to est. Each column spec is split on single spaces, so a doubled space would
    ''' shift the type and length tokens.
    ''' </summary>
    Private Sub Tabla(est As SL.__Estructura, db As SL.__DB, nombre As String, clave As String, ParamArray columnas() As String)
        ' SQL Server tables go under the dbo schema, and other connection types get no schema.
        Dim esquema As String = If(db.TipoConexion = SL.__DB.TiposConexion.SqlServer, "dbo", "")
        Dim t = est.IncrementarTablas(db.Info.Database, esquema, nombre, clave, "", Nothing, "")
        For Each c As String In columnas.Concat(Auditoria)
            Dim p() As String = c.Split(" "c)
            ' The length is the third token only when it is numeric: "Tipo VARCHAR 50" gives 50,
            ' while "IdEvento INT ID" gives 0 because "ID" is not a number.
            Dim longitud As Integer = If(p.Length > 2 AndAlso IsNumeric(p(2)), CInt(p(2)), 0)
            ' Contains matches whole tokens, so an ID column also counts as key. pk is passed
            ' negated two arguments later, and the ID flag is passed on its own.
            Dim pk As Boolean = p.Contains("PK") OrElse p.Contains("ID")
            t.IncrementarCampos(db.TipoConexion, p(0), p(1), longitud, 0, 0, pk, "", Not pk, p.Contains("ID"), False, "", "", "")
        Next
    End Sub

    Private Function Comprobar(est As SL.__Estructura, db As SL.__DB, listaLog As ListBox) As Boolean
        ' Starts with one empty entry, and empty messages are never logged.
        Dim errores As String() = {""}
        ' The result is returned whether or not a log list was given.
        Dim ok As Boolean = est.ComprobarEstructura(db, errores)
        If listaLog IsNot Nothing AndAlso errores IsNot Nothing Then
            For Each e As String In errores
                If e <> "" Then listaLog.Items.Add(e)
            Next
        End If
        Return ok
    End Function

    Friend Function Comprobar(db As SL.__DB, Optional listaLog As ListBox = Nothing) As Boolean
        Dim est As New SL.__Estructura
        ' Each table lists its key column first and names it again as the clave argument.
        Tabla(est, db, "UT_Eventos", "IdEvento", "IdEvento INT ID", "Tipo VARCHAR 50", "Desencadenador VARCHAR 50", "Nombre VARCHAR 100", "Accion TEXT", "Condicion TEXT", "Orden INT")
        Tabla(est, db, "UT_SqlPredefinidas", "IdSql", "IdSql INT ID", "Nombre VARCHAR 100", "Maestro VARCHAR 100", "SentenciaSql TEXT", "Orden INT")
        Tabla(est, db, "UT_Fechas", "IdFecha", "IdFecha INT ID", "Fecha DATETIME", "Nombre VARCHAR 100", "Festivo BIT", "Delegacion VARCHAR 20")
        Tabla(est, db, "UT_GestionCambios", "IdCambio", "IdCambio INT ID", "Maestro VARCHAR 100", "Registro VARCHAR 100", "Asunto VARCHAR 200", "Descripcion TEXT", "Estado VARCHAR 20", "IdApp INT")
        Tabla(est, db, "UT_CodigosAlternativos", "IdCodigo", "IdCodigo INT ID", "Maestro VARCHAR 100", "Tipo VARCHAR 50", "CodigoOrigen VARCHAR 100", "CodigoAlternativo VARCHAR 100")
        Tabla(est, db, "UT_GruposTipos", "TipoGrupo", "TipoGrupo VARCHAR 20 PK", "Nombre VARCHAR 100", "Maestro VARCHAR 100")
        ' Composite keys are given comma-separated in clave, with each part marked PK in its
        ' column spec.
        Tabla(est, db, "UT_Grupos", "TipoGrupo,Grupo", "TipoGrupo VARCHAR 20 PK", "Grupo VARCHAR 20 PK", "Nombre VARCHAR 100", "Orden INT")
        Tabla(est, db, "UT_GruposLin", "TipoGrupo,Grupo,Codigo", "TipoGrupo VARCHAR 20 PK", "Grupo VARCHAR 20 PK", "Codigo VARCHAR 100 PK")
        Tabla(est, db, "UT_Tareas", "IdTarea", "IdTarea INT ID", "Maestro VARCHAR 100", "Codigo VARCHAR 100", "Nombre VARCHAR 100", "Activacion VARCHAR 20",
              "Accion TEXT", "FechaPrevista DATETIME", "FechaEjecucion DATETIME", "Resultado VARCHAR 100")
        Return Comprobar(est, db, listaLog)
    End Function

    ''' <summary>
    ''' The caller gives the table name, so the same permission layout can be checked under any
    ''' name. Without a connection it returns False before building anything.
    ''' </summary>
    Friend Function ComprobarPermisos(db As SL.__DB, tabla As String, Optional listaLog As ListBox = Nothing) As Boolean
        If db Is Nothing Then Return False
        Dim est As New SL.__Estructura
        __EstructuraFramework.Tabla(est, db, tabla, "IdPermiso", "IdPermiso INT ID", "IdEntorno INT", "IdAplicacion INT", "Maestro VARCHAR 100", "Accion VARCHAR 100",
                                    "IdElemento INT", "Elemento VARCHAR 100", "TipoEntidad VARCHAR 1", "IdEntidad INT", "Entidad VARCHAR 50", "Denegado BIT")
        ' Uses the private overload, so messages reach the log the same way as in the framework
        ' check.
        Return Comprobar(est, db, listaLog)
    End Function

End Module
