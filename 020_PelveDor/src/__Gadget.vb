''' <summary>
''' Stores the definition of a database-driven window, made of one row in ZG_FORMULARIO and its rows
''' in ZG_CONTROL. It edits that definition and builds and refreshes a live Formulario from it.
''' Construction or CargarGadget only confirms the row exists and creates the form; Iniciar then
''' applies the window properties, rebuilds the child controls and shows the window. Controls whose
''' text holds markers keep that text in Tag, and Calcular later rewrites their Text by substituting
''' dates, rotating parameters, the cycle counter and results of embedded queries. NuevoControl,
''' MoverControl and BorrarControl change only the tables, so ActualizarControles must run again
''' before their effect appears on screen.
''' </summary>
Public Class __Gadget
    ''' <summary>
    ''' Connection used for every read and write; both db and StrDbDefinicion return it.
    ''' </summary>
    Private _StrDB As SW.__DB
    Private _Codigo As String
    ''' <summary>
    ''' Live window; Nothing means no row was found for the code, which is what GadgetCargado
    ''' reports.
    ''' </summary>
    Private _Pantalla As Formulario
    Private _parametros As String()
    ''' <summary>
    ''' Raw title from ZG_FORMULARIO, kept so Calcular can substitute its variables again on every
    ''' refresh.
    ''' </summary>
    Private _titulo As String
    ''' <summary>
    ''' Refresh counter: 0 until the first Calcular, then 1 to 32767, wrapping back to 1, so it
    ''' never returns to 0 once refreshing has begun.
    ''' </summary>
    Private _ciclo As Integer

    Public Sub New(db_ As SW.__DB, codigo_ As String, Optional parametros_ As String() = Nothing)
        _StrDB = db_
        _Codigo = codigo_
        _parametros = parametros_
        ' With an empty code the form stays Nothing, so Iniciar refuses to run until CargarGadget
        ' is called with a code.
        If _Codigo <> "" Then CargarGadget()
    End Sub
    Public Function Traspasar(BBDD_Destino As SW.__DB, Optional codigoDestino As String = "", Optional FLog As SW.FListaMensajes = Nothing) As Boolean
        ' Copies this gadget's definition from its own connection to another; an empty
        ' codigoDestino keeps the same code.
        Return __Traspasar(_StrDB, BBDD_Destino, Codigo, codigoDestino, FLog)
    End Function
    Public Shared Function __Traspasar(BBDD_Origen As SW.__DB, BBDD_Destino As SW.__DB, codigoOrigen As String, Optional codigoDestino As String = "", Optional FLog As SW.FListaMensajes = Nothing) As Boolean
        Dim vFiltro As String = ""
        ' Both tables are filtered on the same code, so the window row and all its control rows
        ' move together.
        Dim vFiltroTabla As String = "CODIGO=" & BBDD_Origen.SQL.PonComillas(codigoOrigen)

        ' The tab-separated triple (column CODIGO, source code, quoted destination code) is passed
        ' to TraspasarDatos only when a new code is wanted; otherwise the filter stays empty and
        ' rows keep their code.
        If codigoDestino <> "" Then vFiltro = "CODIGO" & Chr(9) & codigoOrigen & Chr(9) &
            BBDD_Origen.SQL.PonComillas(codigoDestino)
        ' The control rows are copied only after the window row succeeds, and their own result is
        ' not checked, so True means the window row was copied.
        If BBDD_Origen.TraspasarDatos("*", "ZG_FORMULARIO", vFiltroTabla, "ZG_FORMULARIO",
            False, "CODIGO", BBDD_Destino, False, False, vFiltro, Nothing, False, True, False) Then
            'Campos presentacion
            BBDD_Origen.TraspasarDatos("*", "ZG_CONTROL", vFiltroTabla, "ZG_CONTROL",
            False, "", BBDD_Destino, False, False, vFiltro, Nothing, False, True, False)
            __Traspasar = True
        Else
            ' Without a log window the failure is shown as a message box; with one it is appended
            ' as a line, so a batch of copies does not stop on each error.
            If FLog Is Nothing Then
                MsgBox("NO SE HA PODIDO COPIAR LA PLANTILLA. COMPRUEBE QUE NO EXISTA UNA PLANTILLA CON EL MISMO NOMBRE" &
                    " Y QUE EXISTAN LAS TABLAS EN LA BASE DE DATOS DESTINO.")
            Else
                FLog.NuevaLinea("Error traspasando la plantilla " & codigoOrigen)
            End If
        End If
    End Function
    ''' <summary>
    ''' Copies the definition under a new code in the same database; nuevoCodigo is ByRef, so the
    ''' caller receives the code the user typed.
    ''' </summary>
    Public Function Clonar(Optional ByRef nuevoCodigo As String = "") As Boolean
        If nuevoCodigo = "" Then
            If SW.Util.StrInputBox("Nuevo código", nuevoCodigo, False, False, "", False, False, False, False) Then
                ' Spaces and apostrophes become underscores, e.g. the input mi gadget's becomes
                ' mi_gadget_s.
                nuevoCodigo = nuevoCodigo.Replace(" ", "_")
                nuevoCodigo = nuevoCodigo.Replace("'", "_")
            Else
                SW.Util.DarMensaje("Cancelado")
                Return False
            End If
        End If
        ' The comparison ignores case, so ABC and abc count as the same code and are rejected.
        If nuevoCodigo.ToUpper = Codigo.ToUpper Then
            MsgBox("El código debe ser diferente al original")
            Return False
        End If
        ' Uses the same connection as destination and passes no log, so a failed copy is reported
        ' through the message box in __Traspasar.
        Return Traspasar(_StrDB, nuevoCodigo, Nothing)
    End Function
    Public ReadOnly Property db() As SW.__DB
        Get
            Return _StrDB
        End Get
    End Property
    ''' <summary>
    ''' True once CargarGadget has found the row and created the form, whether or not the form has
    ''' been shown.
    ''' </summary>
    Public ReadOnly Property GadgetCargado() As Boolean
        Get
            If _Pantalla Is Nothing Then Return False
            Return True
        End Get
    End Property
    Public ReadOnly Property Codigo() As String
        Get
            Return _Codigo
        End Get
    End Property
    ''' <summary>
    ''' Queried on every access rather than cached, so it reflects later changes to the row.
    ''' </summary>
    Public ReadOnly Property Nombre() As String
        Get
            Return _StrDB.DimeValorCampo("SELECT NOMBRE" &
            " FROM ZG_FORMULARIO WHERE CODIGO=" & _StrDB.SQL.PonComillas(_Codigo))
        End Get
    End Property
    Public ReadOnly Property StrDbDefinicion() As SW.__DB
        Get
            Return _StrDB
        End Get
    End Property
    Public ReadOnly Property Pantalla() As Formulario
        Get
            Return _Pantalla
        End Get
    End Property
    ''' <summary>
    ''' Builds the expected layout of both tables and asks it to check the database; returns False
    ''' without checking if the layout could not be built, and False after showing any exception.
    ''' </summary>
    Public Shared Function ComprobarEstructura(StrDb As SW.__DB) As Boolean
        Try
            Dim oEstructura As SL.__Estructura = CargarEstructura(StrDb)
            If oEstructura Is Nothing Then Exit Try
            Return oEstructura.ComprobarEstructura(StrDb, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Shifts or resizes one control by the given offsets in a single UPDATE. The first letter of
    ''' the action is the vertical edge (U, D, or M for none), the second the horizontal edge (L, R,
    ''' or M); MM moves the whole control. Moving a left or top edge also changes the width or
    ''' height by the opposite amount, so the opposite edge stays put.
    ''' </summary>
    Public Function MoverControl(Control As Integer, Accion As String, IncX As Integer, IncY As Integer) As Boolean
        Try
            ' Zero offsets change nothing, so no query is sent and the call counts as success.
            If IncX = 0 And IncY = 0 Then Return True
            Dim vSql As String
            vSql = "UPDATE ZG_CONTROL SET"
            Select Case Accion
                Case "MM"   'MOVER
                    vSql &= " ORIGEN_X=ORIGEN_X" & Format(IncX, "+0")
                    vSql &= ",ORIGEN_Y=ORIGEN_Y" & Format(IncY, "+0")
                Case "MR"   'REDIMENSIONAR DERECHA
                    vSql &= " ANCHO=ANCHO" & Format(IncX, "+0")
                Case "ML"   'REDIMENSIONAR IZQUIERDA
                    vSql &= " ORIGEN_X=ORIGEN_X" & Format(IncX, "+0")
                    vSql &= ",ANCHO=ANCHO" & Format(-IncX, "+0")
                Case "UM"   'REDIMENSIONAR ARRIBA 
                    vSql &= " ORIGEN_Y=ORIGEN_Y" & Format(IncY, "+0")
                    vSql &= ",ALTO=ALTO" & Format(-IncY, "+0")
                Case "DM"   'REDIMENSIONAR ABAJO
                    vSql &= " ALTO=ALTO" & Format(IncY, "+0")
                Case "UL"
                    vSql &= " ORIGEN_X=ORIGEN_X" & Format(IncX, "+0")
                    vSql &= ",ORIGEN_Y=ORIGEN_Y" & Format(IncY, "+0")
                    vSql &= ",ANCHO=ANCHO" & Format(-IncX, "+0")
                    vSql &= ",ALTO=ALTO" & Format(-IncY, "+0")
                Case "DL"
                    vSql &= " ORIGEN_X=ORIGEN_X" & Format(IncX, "+0")
                    vSql &= ",ANCHO=ANCHO" & Format(-IncX, "+0")
                    vSql &= ",ALTO=ALTO" & Format(IncY, "+0")
                Case "UR"
                    vSql &= " ORIGEN_Y=ORIGEN_Y" & Format(IncY, "+0")
                    vSql &= ",ANCHO=ANCHO" & Format(IncX, "+0")
                    vSql &= ",ALTO=ALTO" & Format(-IncY, "+0")
                Case "DR"
                    vSql &= " ANCHO=ANCHO" & Format(IncX, "+0")
                    vSql &= ",ALTO=ALTO" & Format(IncY, "+0")
                ' Unknown actions return False before anything is executed.
                Case Else
                    Return False
            End Select
            ' Format with "+0" puts the minus sign before the plus on negatives, e.g. -5 gives
            ' -+5; this replacement turns ORIGEN_X=ORIGEN_X-+5 into ORIGEN_X=ORIGEN_X-5, while
            ' positive values stay as +5.
            vSql = vSql.Replace("-+", "-")
            vSql &= " WHERE CODIGO=" & _StrDB.SQL.PonComillas(_Codigo)
            vSql &= " AND CONTROL=" & Control.ToString
            If _StrDB.EjecutarSql(vSql, False) Then
                ' Any width or height driven to zero or below is reset to 15; these two statements
                ' have no CODIGO filter, so they apply to every row in ZG_CONTROL, and their
                ' results are not checked.
                vSql = "UPDATE ZG_CONTROL SET ANCHO=15 WHERE ANCHO<=0"
                _StrDB.EjecutarSql(vSql, False)
                vSql = "UPDATE ZG_CONTROL SET ALTO=15 WHERE ALTO<=0"
                _StrDB.EjecutarSql(vSql, False)
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Private Function Vaciar() As Boolean
    End Function
    ''' <summary>
    ''' Refreshes the text of a control tree from its Tag templates. The top-level call first runs a
    ''' clearing pass (vaciar True) over the same tree, then advances _ciclo and recomputes the
    ''' title and every tagged control. Children are processed before their parent's own text.
    ''' </summary>
    Public Function Calcular(Objeto As Control,
                             Optional esHijo As Boolean = False,
                             Optional vaciar As Boolean = False) As Boolean
        Try
            If Not esHijo Then
                If vaciar Then
                    _Pantalla.Text = ""
                Else
                    ' The nested call has esHijo False, so it also refreshes the form, showing the
                    ' cleared values before the new ones are computed.
                    Calcular(Objeto, False, True)
                    _ciclo += 1
                    ' Wraps before reaching 32768, e.g. after 32767 the next refresh uses 1, so
                    ' ValorParametro never sees 0 again.
                    If _ciclo >= 32768 Then _ciclo = 1
                    _Pantalla.Text = ReemplazaVariables(_titulo)
                End If
            End If
            For Each odesc As Control In Objeto.Controls
                Calcular(odesc, True, vaciar)
            Next
            ' Only controls built with a marker in their text get a Tag (see ActualizarControles),
            ' so plain controls are left untouched.
            If Not Objeto.Tag Is Nothing Then
                Dim vSqlEjecutar As String
                If vaciar Then
                    ' In the clearing pass, a ##VACIAR_FECHA:format## marker shows the server date
                    ' in that format instead of an empty string; every other tagged control is
                    ' blanked.
                    If InStr(Objeto.Tag.ToString, "##VACIAR_FECHA:") Then
                        Dim FormatoFecha As String = StrExtensiones.Extensiones.STR_TextoEntreTexto(Objeto.Tag.ToString, "##VACIAR_FECHA:", "##", 0)
                        vSqlEjecutar = Format(FechaSql, FormatoFecha)
                    Else
                        vSqlEjecutar = ""
                    End If
                Else
                    vSqlEjecutar = Objeto.Tag.ToString
                    ' Variables are replaced before embedded queries are located, so @@P1@@ or
                    ' ##FECHA## inside a {{SQL:...}} block reach the query already substituted.
                    vSqlEjecutar = ReemplazaVariables(vSqlEjecutar)
                    Dim vPosSql As Integer = InStr(vSqlEjecutar, "{{SQL:")
                    ' Each {{SQL:query}} block is replaced by the value DimeValorCampo returns for
                    ' the query; a block without a closing }} stops the loop and stays as text.
                    While vPosSql > 0
                        Dim vFinSql As Integer = InStr(vPosSql + 6, vSqlEjecutar, "}}")
                        If vFinSql = 0 Then Exit While
                        ' Adding 6 skips the characters of {{SQL:, e.g. in A{{SQL:SELECT 1}}B the
                        ' block starts at 2 and }} at 16, so Mid takes 8 characters from position
                        ' 8, giving SELECT 1.
                        Dim SqlIncrustado As String = Mid(vSqlEjecutar, vPosSql + 6, vFinSql - vPosSql - 6)
                        Dim valorSql As String
                        Select Case SqlIncrustado
                            ' An empty block {{SQL:}} is removed without querying.
                            Case ""
                                valorSql = ""
                            Case Else
                                valorSql = _StrDB.DimeValorCampo(SqlIncrustado)
                        End Select
                        vSqlEjecutar = Left(vSqlEjecutar, vPosSql - 1) & valorSql & Mid(vSqlEjecutar, vFinSql + 2)
                        ' The next search starts just after the inserted value, so text returned
                        ' by a query is never itself parsed as a block.
                        vPosSql = InStr(vPosSql + Len(valorSql), vSqlEjecutar, "{{SQL:")
                    End While
                End If
                Objeto.Text = vSqlEjecutar
            End If
            ' Only the top-level call repaints, once per pass.
            If Not esHijo Then _Pantalla.Refresh()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Takes the date from the server with SELECT GETDATE(), and falls back to the local clock when
    ''' no row comes back.
    ''' </summary>
    Private Function FechaSql() As Date
        Dim odr As DataRow = _StrDB.DimeDataRow("SELECT GETDATE()")
        If odr IsNot Nothing Then Return CDate(odr(0))
        Return Now
    End Function
    Private Function ReemplazaVariables(iSql As String) As String
        'Reemplaza @@P1@@ por _parametro(0)....@@P9@@ por _parametro(8)
        'Reemplaza @@CICLO@@ por el contador de actualizaciones
        'Reemplaza ##FECHA## por yyyyMMdd
        'Reemplaza ##FECHA_HMS## por yyyyMMddHHmmss
        'Reemplaza ##VACIAR_FECHA:fechaFormato## por ""
        'Reemplaza ##FECHA:Formato## por la fecha en el formato Formato y es necesario ponerle fin que es el símbolo ##
        Try
            ' Empty input returns at once without contacting the server.
            If iSql = "" Then Return iSql
            ' The clearing marker is removed, so a normal refresh shows the rest of the text; its
            ' date is used only in Calcular's clearing pass.
            If InStr(iSql, "##VACIAR_FECHA:") Then
                Dim FormatoFecha As String = StrExtensiones.Extensiones.STR_TextoEntreTexto(iSql, "##VACIAR_FECHA:", "##", 0)
                iSql = iSql.Replace("##VACIAR_FECHA:" & FormatoFecha & "##", "")
            End If
            ' The server date is read once and reused for every date marker in the string, so they
            ' all show the same instant.
            If InStr(iSql, "##FECHA") > 0 Then
                Dim oFechaServidor As Date = FechaSql()
                If InStr(iSql, "##FECHA##") Then iSql = iSql.Replace("##FECHA##", Format(oFechaServidor, "yyyyMMdd"))
                If InStr(iSql, "##FECHA_HMS##") Then iSql = iSql.Replace("##FECHA_HMS##", Format(oFechaServidor, "yyyyMMddHHmmss"))
                ' Replace substitutes every copy of the exact marker found, e.g. ##FECHA:ddMM##
                ' becomes the server day and month as four digits.
                If InStr(iSql, "##FECHA:") Then
                    Dim FormatoFecha As String = StrExtensiones.Extensiones.STR_TextoEntreTexto(iSql, "##FECHA:", "##", 0)
                    iSql = iSql.Replace("##FECHA:" & FormatoFecha & "##", Format(oFechaServidor, FormatoFecha))
                End If
            End If
            If Not _parametros Is Nothing Then
                If InStr(iSql, "@@P") > 0 Then
                    ' Markers count from 1 but the array from 0, so _parametros(0) fills @@P1@@;
                    ' markers with no matching entry stay in the text.
                    Dim vMax As Integer = _parametros.GetUpperBound(0)
                    For v As Integer = 0 To vMax
                        Dim Valor As String = ValorParametro(_parametros(v))
                        ' Format with an empty format string gives the plain number; @@P1@@ does
                        ' not match inside @@P10@@, because the closing @@ must follow the digit
                        ' directly.
                        iSql = iSql.Replace("@@P" & Format(v + 1, "") & "@@", Valor)
                    Next v
                End If
            End If
            ' The counter is substituted with its current value, which Calcular has already
            ' incremented for this refresh.
            If InStr(iSql, "@@CICLO@@") > 0 Then iSql = iSql.Replace("@@CICLO@@", _ciclo.ToString)
            Return iSql
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            ' On error the string is returned as far as it had been substituted.
            Return iSql
        End Try
    End Function
    ''' <summary>
    ''' Picks one value from a ~-separated list according to _ciclo, rotating through the list.
    ''' </summary>
    Private Function ValorParametro(parametro As String) As String
        'El parámetro está formado por p1~p2~p3~p4
        'Si _ciclo=1 se entregará p1, si es 2, p2...
        'Si supera el tamaño del array, se coge perpetuamente desde el principio
        'Si es 0, se deja el valor original
        Try
            ' Before the first refresh (_ciclo 0) the parameter is returned whole, tildes
            ' included; a value without a tilde is always returned unchanged.
            If _ciclo = 0 Then Return parametro
            If InStr(parametro, "~") = 0 Then Return parametro
            Dim oParametros() As String = parametro.Split("~"c)
            Dim ocontador As Integer = oParametros.GetUpperBound(0) + 1
            ' Example with a~b~c: ocontador is 3, so _ciclo 2 gives b; _ciclo 5 gives 5 Mod 3 = 2,
            ' b again; _ciclo 6 gives remainder 0, which maps to the last value c.
            If _ciclo <= ocontador Then
                Return oParametros(_ciclo - 1)
            End If
            Dim oModulo As Integer = _ciclo Mod ocontador
            If oModulo = 0 Then Return oParametros(ocontador - 1)
            Return oParametros(oModulo - 1)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return parametro
        End Try
    End Function
    ''' <summary>
    ''' Describes the two tables this class reads and writes, for ComprobarEstructura to compare
    ''' against the database; on SQL Server the tables are owned by dbo, and for other connections
    ''' no owner is given.
    ''' </summary>
    Private Shared Function CargarEstructura(StrDb As SW.__DB) As SL.__Estructura
        Try
            Dim oEstructura As New SL.__Estructura
            Dim tc As SL.__DB.TiposConexion = StrDb.TipoConexion
            Dim bbdd_ As String = ""
            Dim User_ As String = ""
            If tc = SL.__DB.TiposConexion.SqlServer Then User_ = "dbo"
            ' ZG_FORMULARIO has one row per gadget, keyed on CODIGO, a text of at most 12
            ' characters, and holds the window's position, size, colour, opacity, frame flags,
            ' border code and refresh interval.
            With oEstructura.IncrementarTablas(bbdd_, User_, "ZG_FORMULARIO", "CODIGO", "", Nothing, "")
                .IncrementarCampos(tc, "CODIGO", "VARCHAR", 12, 0, 0, True, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "NOMBRE", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "CONEXION", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "MILISEGUNDOS", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "TITULO", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "POSICION", "VARCHAR", 1, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ORIGEN_X", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ORIGEN_Y", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ANCHO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ALTO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "COLOR", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "OPACIDAD", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "CONTROL_BOX", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ICONO", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "MAXIMIZAR", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "MINIMIZAR", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "BARRA_TAREAS", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "SIEMPRE_VISIBLE", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "BORDE", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
            End With
            ' ZG_CONTROL is keyed on CODIGO plus CONTROL, so control numbers are unique only
            ' within one gadget; PADRE refers to another CONTROL of the same gadget.
            With oEstructura.IncrementarTablas(bbdd_, User_, "ZG_CONTROL", "CODIGO,CONTROL", "", Nothing, "")
                .IncrementarCampos(tc, "CODIGO", "VARCHAR", 12, 0, 0, True, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "CONTROL", "INT", 0, 0, 0, True, "", True, False, False, "", "", "") 'Número de control
                .IncrementarCampos(tc, "TIPO", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")       'Tipo de control
                .IncrementarCampos(tc, "PADRE", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")             'Número de control del padre, 0=Se cuelga de gadget
                .IncrementarCampos(tc, "ORIGEN_X", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ORIGEN_Y", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ANCHO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ALTO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "COLOR_FONDO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "COLOR_TEXTO", "INT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "TEXTO", "VARCHAR", 255, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "FORMATO", "VARCHAR", 30, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "DOCK", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ANCHOR", "VARCHAR", 20, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "FUENTE", "VARCHAR", 50, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "FUENTE_DIM", "FLOAT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "NEGRITA", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "CURSIVA", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "SUBRAYADA", "BIT", 0, 0, 0, False, "", True, False, False, "", "", "")
                .IncrementarCampos(tc, "ALINEACION", "VARCHAR", 2, 0, 0, False, "", True, False, False, "", "", "")
            End With
            Return oEstructura
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The next number is the highest existing CONTROL of this gadget plus one, e.g. with controls
    ''' 1, 2 and 5 it returns 6, and with none it returns 1.
    ''' </summary>
    Private Function DimeNuevoNumeroControl() As Integer
        'Número de control lineal
        Try
            Dim vSql As String = "SELECT CONTROL FROM ZG_CONTROL"
            vSql &= " WHERE CODIGO=" & _StrDB.SQL.PonComillas(_Codigo)
            vSql &= " ORDER BY CONTROL DESC"
            Dim oCampos() As Object = _StrDB.DimeValorCampos(vSql)
            ' No rows gives 1; the -1 returned on error makes NuevoControl stop.
            If oCampos Is Nothing Then Return 1
            Return _StrDB.A_Integer(oCampos(0)) + 1
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' Inserts a control row under the given parent number (0 for the window itself), with default
    ''' size 60 by 30 at 0,0, system control colours, no docking and top-left anchoring.
    ''' </summary>
    Public Function NuevoControl(Tipo As String, Padre As Integer) As Boolean
        Try
            Tipo = Tipo.ToUpper
            Select Case Tipo
                ' These six types are accepted, though ActualizarControles builds only PANEL,
                ' MARCO, ETIQUETA and TEXTO; rows of other types are skipped when the window is
                ' rebuilt.
                Case "PANEL", "MARCO", "ETIQUETA", "TEXTO", "GRID", "IMAGEN"
                Case Else
                    MsgBox("Tipo incorrecto " & Tipo)
                    Exit Try
            End Select
            If _Codigo = "" Then
                MsgBox("Gadget incorrecto")
                Exit Try
            End If
            Dim vidx As Integer = DimeNuevoNumeroControl()
            If vidx <= 0 Then Exit Try
            Dim vSql As String = "INSERT INTO ZG_CONTROL () VALUES ()"
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "CODIGO", _Codigo, True)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "CONTROL", vidx.ToString, False)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "TIPO", Tipo, True)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "PADRE", Padre.ToString, False)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "ORIGEN_X", "0", False)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "ORIGEN_Y", "0", False)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "ANCHO", "60", False)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "ALTO", "30", False)
            ' Colours are stored as ARGB integers, which DimeColor turns back into colours.
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "COLOR_FONDO", Color.FromKnownColor(KnownColor.Control).ToArgb.ToString, False)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "COLOR_TEXTO", Color.FromKnownColor(KnownColor.ControlText).ToArgb.ToString, False)
            'Colocar textos por defecto
            Dim vTexto As String = ""
            Select Case Tipo
                Case "MARCO", "ETIQUETA", "TEXTO"
                    ' Only types that show text ask for one; if the prompt is cancelled, the TEXTO
                    ' column is left out of the INSERT.
                    If SW.Util.StrInputBox("Texto:", vTexto, False, False, "", True, False, False, False) Then vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "TEXTO", vTexto, True)
            End Select
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "DOCK", "NO", True)
            vSql = _StrDB.SQL.ColocarCampoINSERT(vSql, "ANCHOR", "T,L", True)
            ' Returns True when the insert runs; the window is not rebuilt here.
            If _StrDB.EjecutarSql(vSql, False) Then Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function ListaControles() As Boolean
        Try
            Dim vSql As String = "SELECT * FROM ZG_CONTROL"
            vSql &= " WHERE CODIGO=" & _StrDB.SQL.PonComillas(_Codigo)
            vSql &= " ORDER BY CONTROL"
            Dim ofrm As New SW.FGrDatos
            ofrm.MostrarLista(_StrDB, vSql, "LISTA DE CONTROLES", False, False, False, False, False, Nothing)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    Public Function ActualizarValores() As Boolean
        Try
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Rebuilds the window's child controls from ZG_CONTROL: it removes the previous ones, then
    ''' creates one per row in number order, applying geometry, colours, text, anchoring, docking
    ''' and font.
    ''' </summary>
    Public Function ActualizarControles() As Boolean
        Try
            Dim ocontrol As Integer = 0

            'Borrar Sensores
            With _Pantalla
                ' Walks backwards so RemoveAt does not shift the indexes still to be visited;
                ' controls named TS, SS, CM and TM are kept and every other control is removed.
                For i As Integer = .Controls.Count - 1 To 0 Step -1
                    Select Case .Controls(i).Name
                        Case "TS", "SS", "CM", "TM"
                            Continue For
                    End Select
                    .Controls.RemoveAt(i)
                Next
            End With
            'Colocar nuevos
            Dim vsql As String = "SELECT * FROM ZG_CONTROL"
            vsql &= " WHERE CODIGO=" & _StrDB.SQL.PonComillas(_Codigo)
            ' Because of this order, a parent is found only when its number is lower than its
            ' child's, since Find searches only the controls created so far.
            vsql &= " ORDER BY CONTROL"
            Dim otb As DataTable = _StrDB.DataTable(vsql, Nothing, "Table", False)
            If otb IsNot Nothing AndAlso otb.Rows.Count > 0 Then
                For Each odr As DataRow In otb.Rows
                    ocontrol += 1
                    Dim idx As Integer = _StrDB.A_Integer(odr("CONTROL"))
                    Dim NumPadre As Integer = _StrDB.A_Integer(odr("PADRE"))
                    Dim oPadre As Control
                    If NumPadre = 0 Then
                        oPadre = _Pantalla
                    Else
                        ' Each created control is named with its number, so Find with
                        ' searchAllChildren True locates a parent at any depth.
                        Dim oEncontrados() As Control = _Pantalla.Controls.Find(NumPadre.ToString, True)
                        If oEncontrados.Length > 0 Then oPadre = oEncontrados(0) Else oPadre = Nothing
                    End If
                    Dim ocontrolGr As Control = Nothing
                    Select Case odr("TIPO").ToString
                        Case "PANEL"
                            ocontrolGr = New Panel
                        Case "MARCO"
                            ocontrolGr = New GroupBox
                        Case "ETIQUETA"
                            ocontrolGr = New Label
                        Case "TEXTO"
                            ocontrolGr = New TextBox
                    End Select
                    ' Types without a case here, such as GRID and IMAGEN, produce no control.
                    If ocontrolGr Is Nothing Then Continue For
                    ocontrolGr.Location = New Point(_StrDB.A_Integer(odr("ORIGEN_X")), _StrDB.A_Integer(odr("ORIGEN_Y")))
                    ocontrolGr.Width = _StrDB.A_Integer(odr("ANCHO"))
                    ocontrolGr.Height = _StrDB.A_Integer(odr("ALTO"))
                    ' Colours go through DimeColor, so stored values without alpha are shown
                    ' opaque.
                    If Not odr("COLOR_FONDO") Is Nothing Then ocontrolGr.BackColor = DimeColor(_StrDB.A_Integer(odr("COLOR_FONDO")))
                    If Not odr("COLOR_TEXTO") Is Nothing Then ocontrolGr.ForeColor = DimeColor(_StrDB.A_Integer(odr("COLOR_TEXTO")))
                    Dim vtexto As String = odr("TEXTO").ToString
                    ocontrolGr.Text = vtexto
                    ' Text containing {{, @@ or ## is also stored in Tag, which is what Calcular
                    ' substitutes; the raw template is shown until the first refresh.
                    If InStr(vtexto, "{{") > 0 OrElse InStr(vtexto, "@@") > 0 OrElse InStr(vtexto, "##") > 0 Then ocontrolGr.Tag = vtexto
                    ocontrolGr.Name = idx.ToString
                    Dim AnchorTxt As String = odr("ANCHOR").ToString.ToUpper
                    ocontrolGr.Anchor = AnchorStyles.None
                    ' The letters in ANCHOR are tested anywhere in the string, so T,L gives Top
                    ' and Left, and an empty value leaves AnchorStyles.None.
                    If InStr(AnchorTxt, "T") Then ocontrolGr.Anchor = ocontrolGr.Anchor Or AnchorStyles.Top
                    If InStr(AnchorTxt, "B") Then ocontrolGr.Anchor = ocontrolGr.Anchor Or AnchorStyles.Bottom
                    If InStr(AnchorTxt, "L") Then ocontrolGr.Anchor = ocontrolGr.Anchor Or AnchorStyles.Left
                    If InStr(AnchorTxt, "R") Then ocontrolGr.Anchor = ocontrolGr.Anchor Or AnchorStyles.Right
                    If Not ocontrolGr Is Nothing Then oPadre.Controls.Add(ocontrolGr)
                    ' Docking is set after the control joins its parent; unknown DOCK values leave
                    ' the default.
                    Select Case odr("DOCK").ToString
                        Case "NO"
                            ocontrolGr.Dock = DockStyle.None
                        Case "BOTTOM"
                            ocontrolGr.Dock = DockStyle.Bottom
                        Case "FILL"
                            ocontrolGr.Dock = DockStyle.Fill
                        Case "TOP"
                            ocontrolGr.Dock = DockStyle.Top
                        Case "LEFT"
                            ocontrolGr.Dock = DockStyle.Left
                        Case "RIGHT"
                            ocontrolGr.Dock = DockStyle.Right
                    End Select
                    Dim vFuente As String = odr("FUENTE").ToString
                    Dim vFuenteDim As Double = _StrDB.A_Double(odr("FUENTE_DIM"))
                    ' A font is created only when both a name and a positive size are stored;
                    ' otherwise the control keeps the font it inherits.
                    If vFuente <> "" And vFuenteDim > 0 Then
                        Dim vestilo As FontStyle = FontStyle.Regular
                        If _StrDB.A_Boolean(odr("NEGRITA")) Then vestilo = vestilo Or FontStyle.Bold
                        If _StrDB.A_Boolean(odr("CURSIVA")) Then vestilo = vestilo Or FontStyle.Italic
                        If _StrDB.A_Boolean(odr("SUBRAYADA")) Then vestilo = vestilo Or FontStyle.Underline
                        Dim ofnt As New Font(vFuente, CSng(vFuenteDim), vestilo)
                        ocontrolGr.Font = ofnt
                    End If
                    ' Each new control is brought to the front, so later rows sit above earlier
                    ' ones.
                    ocontrolGr.BringToFront()
                Next
            End If
            ' TS and SS are then placed behind every created control.
            _Pantalla.Controls("TS").SendToBack()
            _Pantalla.Controls("SS").SendToBack()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Deletes a control and, before it, every descendant, by recursing on rows whose PADRE is this
    ''' number.
    ''' </summary>
    Public Function BorrarControl(Control As Integer) As Boolean
        Try
            ' Numbers of 0 or below are rejected; 0 as PADRE stands for the window itself, so
            ' passing 0 would reach every top-level control.
            If Control <= 0 Then Exit Try
            'Borrar hijos
            Dim vSql As String = "SELECT CONTROL FROM ZG_CONTROL"
            vSql &= " WHERE PADRE=" & CStr(Control)
            vSql &= " AND CODIGO=" & _StrDB.SQL.PonComillas(Codigo)
            Dim oTb As DataTable = _StrDB.DataTable(vSql, Nothing, "Table", False)
            If oTb IsNot Nothing AndAlso oTb.Rows.Count > 0 Then
                For Each odr As DataRow In oTb.Rows
                    ' Children are deleted before the parent row, and their results are not
                    ' checked, so True reflects only this control's own DELETE.
                    BorrarControl(_StrDB.A_Integer(odr(0)))
                Next
            End If
            vSql = "DELETE FROM ZG_CONTROL WHERE CODIGO=" & _StrDB.SQL.PonComillas(Codigo) &
                " AND CONTROL=" & Control.ToString
            If _StrDB.EjecutarSql(vSql, False) Then Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Opens the editor for one control: modally when no parent form is given, otherwise as an MDI
    ''' child, returning True as soon as it is shown.
    ''' </summary>
    Public Function PantallaPropiedadesControl(NombreControl As String, Optional FormularioPadre As Form = Nothing) As Boolean
        Try
            Dim ofrm As New FPropiedadesControl
            ofrm.z_StrDb = _StrDB
            ofrm.z_Codigo = _Codigo
            ofrm.z_Control = NombreControl
            If FormularioPadre Is Nothing Then
                ofrm.ShowDialog()
            Else
                ofrm.MdiParent = FormularioPadre
                ofrm.Show()
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Confirms that the gadget row exists and creates a new, empty Formulario for it; properties
    ''' and controls are applied later by Iniciar.
    ''' </summary>
    Public Function CargarGadget(Optional nuevoCodigo As String = "") As Boolean
        Try
            ' A non-empty argument switches this instance to another code before the lookup, even
            ' if the lookup then fails.
            If nuevoCodigo <> "" Then _Codigo = nuevoCodigo
            Dim vSql As String = "SELECT CODIGO FROM ZG_FORMULARIO"
            vSql &= " WHERE CODIGO=" & _StrDB.SQL.PonComillas(_Codigo)
            Dim oCampos As Object() = _StrDB.DimeValorCampos(vSql)
            If Not oCampos Is Nothing Then
                _Pantalla = New Formulario
                Return True
            Else
                ' A missing row clears the form, so GadgetCargado turns False.
                _Pantalla = Nothing
                Return False
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adopts the connection only after it connects, then opens the properties dialog for this
    ''' instance; returns True only when that dialog closes with OK.
    ''' </summary>
    Public Function NuevoGadget(StrDb As SW.__DB) As Boolean
        Try
            If StrDb Is Nothing OrElse Not StrDb.Conectar() Then
                MsgBox("Conexión incorrecta")
                Exit Try
            End If
            _StrDB = StrDb
            If Not PantallaPropiedades() Then Exit Try
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Loads the ZG_FORMULARIO row and applies it to the live form, so CargarGadget must have
    ''' created the form first.
    ''' </summary>
    Public Function AplicarPropiedadesFormulario() As Boolean
        Try
            Dim vSql As String = "SELECT * FROM ZG_FORMULARIO"
            vSql &= " WHERE CODIGO=" & _StrDB.SQL.PonComillas(_Codigo)
            Dim oTb As DataTable = _StrDB.DataTable(vSql, Nothing, "Table", False)
            If oTb Is Nothing OrElse oTb.Rows.Count = 0 Then
                MsgBox("GADGET NO ENCONTRADO " & _Codigo)
                Exit Try
            End If
            Dim odr As DataRow = oTb.Rows(0)
            ' The raw title is kept for Calcular, which substitutes its variables again on every
            ' refresh.
            _titulo = odr("TITULO").ToString
            _Pantalla.Text = ReemplazaVariables(_titulo)
            ' POSICION M places the window at the stored origin; any other value centres it on the
            ' parent.
            Select Case odr("POSICION").ToString
                Case "M"
                    _Pantalla.StartPosition = FormStartPosition.Manual
                    _Pantalla.Location = New Point(_StrDB.A_Integer(odr("ORIGEN_X")), _StrDB.A_Integer(odr("ORIGEN_Y")))
                Case Else
                    _Pantalla.StartPosition = FormStartPosition.CenterParent
            End Select
            ' Gives the form a reference back to this instance.
            _Pantalla.z_Gd = Me
            _Pantalla.Width = _StrDB.A_Integer(odr("ANCHO"))
            _Pantalla.Height = _StrDB.A_Integer(odr("ALTO"))
            _Pantalla.BackColor = DimeColor(_StrDB.A_Integer(odr("COLOR")))
            ' Opacity is stored as a percentage, e.g. 80 becomes 0.8.
            _Pantalla.Opacity = _StrDB.A_Double(odr("OPACIDAD")) / 100
            _Pantalla.ControlBox = _StrDB.A_Boolean(odr("CONTROL_BOX"))
            _Pantalla.ShowIcon = _StrDB.A_Boolean(odr("ICONO"))
            _Pantalla.MaximizeBox = _StrDB.A_Boolean(odr("MAXIMIZAR"))
            _Pantalla.MinimizeBox = _StrDB.A_Boolean(odr("MINIMIZAR"))
            _Pantalla.ShowInTaskbar = _StrDB.A_Boolean(odr("BARRA_TAREAS"))
            _Pantalla.TopMost = _StrDB.A_Boolean(odr("SIEMPRE_VISIBLE"))
            ' BORDE codes 0 and 5 both give a sizable frame; values outside 0 to 7 leave the
            ' current style.
            Select Case _StrDB.A_Integer(odr("BORDE"))
                Case 1
                    _Pantalla.FormBorderStyle = FormBorderStyle.None
                Case 2
                    _Pantalla.FormBorderStyle = FormBorderStyle.FixedSingle
                Case 3
                    _Pantalla.FormBorderStyle = FormBorderStyle.Fixed3D
                Case 4
                    _Pantalla.FormBorderStyle = FormBorderStyle.FixedDialog
                Case 0, 5
                    _Pantalla.FormBorderStyle = FormBorderStyle.Sizable
                Case 6
                    _Pantalla.FormBorderStyle = FormBorderStyle.FixedToolWindow
                Case 7
                    _Pantalla.FormBorderStyle = FormBorderStyle.SizableToolWindow
            End Select
            ' The interval has a floor of 1000 milliseconds, e.g. a stored 250 runs at 1000, while
            ' 5000 is kept.
            _Pantalla.TM.Interval = Math.Max(1000, _StrDB.A_Integer(odr("MILISEGUNDOS")))
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Shows the gadget after checking the code, the connection and the loaded form, then applying
    ''' the stored properties and rebuilding the controls, in that order.
    ''' </summary>
    Public Function Iniciar(Modal As Boolean, Optional ByRef FormularioPadre As Form = Nothing) As Boolean
        Try
            If _Codigo = "" Then
                MsgBox("No se puede iniciar el gadget ya que no tiene código")
                Exit Try
            End If
            If _StrDB Is Nothing Then
                MsgBox("No se puede iniciar el gadget ya que no hay definición de datos")
                Exit Try
            End If
            If Not GadgetCargado Then
                MsgBox("No se puede iniciar el gadget: Conexión o código de gadget incorrecto")
                Exit Try
            End If
            If Not AplicarPropiedadesFormulario() Then Exit Try
            ActualizarControles()
            ' TSB_Iniciar is checked only when there is no parent form.
            If FormularioPadre Is Nothing Then _Pantalla.TSB_Iniciar.Checked = True
            If Modal Then
                ' A modal window blocks until it closes; otherwise the window becomes an MDI child
                ' when a parent is given, and the call returns at once.
                _Pantalla.ShowDialog()
            Else
                If Not FormularioPadre Is Nothing Then _Pantalla.MdiParent = FormularioPadre
                _Pantalla.Show()
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Converts a stored ARGB integer into a colour, treating a zero alpha as fully opaque.
    ''' </summary>
    Public Shared Function DimeColor(iColor As Integer) As Color
        Try
            Dim vColor As Color = Color.FromArgb(iColor)
            ' Example: 16711680 is 0x00FF0000, alpha 0, so it is rebuilt as opaque red; system
            ' colours saved with ToArgb already have alpha 255 and pass through unchanged.
            If vColor.A = 0 Then vColor = Color.FromArgb(vColor.R, vColor.G, vColor.B)
            Return vColor
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
    ''' <summary>
    ''' Opens the window-properties dialog bound to this instance and its connection; returns True
    ''' only when the dialog is closed with OK.
    ''' </summary>
    Public Function PantallaPropiedades() As Boolean
        Try
            If _StrDB Is Nothing Then
                MsgBox("Error mostrando propiedades. No hay conexión a la base de datos")
                Exit Try
            End If
            Dim ofrmPr As New FPropiedades
            ofrmPr.z_StrDb = _StrDB
            ofrmPr.z_Gadget = Me
            If ofrmPr.ShowDialog = DialogResult.OK Then Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
End Class
