' Builds DevExpress layout forms from field definitions, and generates the next sequential code
' for new records. The column-based GeneraControles overload chooses a layout group for each
' field, picks a data type and a default value, creates the editor, wires handlers and adds it to
' the layout. The table-based overload loads the definitions and the record row first, then hands
' off to it. The constructor stores the form's settings in instance fields, builds the controls,
' then restores layout and menu bars. NuevoCodigo reads the highest existing code, and the
' column-based builder uses it for new records.
Imports System.Globalization
Imports DevExpress.XtraLayout
Imports StrExtensiones
Imports SW
Imports SL
Imports SW.Util

Partial Public Class ClXtraEditors

    ''' <summary>
    ''' Objeto Layout con el que podemos automatizar parte del trabajo de programar con DevExpress.
    ''' </summary>
    Partial Public Class Layout
        Protected Friend _ColorModificado As Color = Color.BlueViolet
        Private _ElementoActual As Integer = -1

        ''' <summary>
        ''' Returns "" when no code fields are given or on any error (after showing it), and
        ''' "000001" when the query gives no rows. Otherwise it sorts all code columns descending
        ''' and takes the first row. The value of its last column goes to STR_IncrementaCodigo.
        ''' RespCampo receives that column's name, so the caller knows which field gets the new
        ''' code.
        ''' </summary>
        Public Shared Function NuevoCodigo(ByVal DB As SL.__DB, ByVal CamposCodigo As String, ByVal Tabla As String, Optional ByVal filtroBusqueda As String = "", Optional ByRef RespCampo As String = "") As String
            Try
                If CamposCodigo <> "" Then
                    Dim sql As String = "SELECT " & CamposCodigo & " FROM " & Tabla
                    ' A WHERE clause is added only for composite codes, those with a comma in
                    ' CamposCodigo. Single-field codes always look at the whole table.
                    If InStr(CamposCodigo, ",") <> 0 Then
                        If filtroBusqueda <> "" Then
                            ' InStr is 1-based, so punto - 1 is the length of the text before the
                            ' first dot. For "T.Serie='A'" punto is 2, the prefix "T" has no "="
                            ' or quote, and the filter becomes "Serie='A'". A dot inside a
                            ' condition or a literal, as in "Precio=1.5", leaves the filter
                            ' untouched.
                            Dim punto As Integer = InStr(filtroBusqueda, ".")
                            If punto > 0 Then
                                If InStr(filtroBusqueda.Substring(0, punto - 1), "=") = 0 Then
                                    If InStr(filtroBusqueda.Substring(0, punto - 1), "'") = 0 Then
                                        filtroBusqueda = filtroBusqueda.Substring(punto)
                                    End If
                                End If
                            End If
                            sql &= " WHERE " & filtroBusqueda
                        End If
                    End If
                    ' Every code column is sorted descending. With "Serie,Numero" the first row
                    ' holds the highest Serie and, within it, the highest Numero.
                    sql &= " ORDER BY " & CamposCodigo & " DESC"
                    Dim Tb As DataTable = DB.DataTable(sql, Nothing, "Table", False)
                    If Tb IsNot Nothing AndAlso Tb.Rows.Count > 0 Then
                        Dim DR As DataRow = Tb.Rows(0)
                        Dim numCampos As Integer = Tb.Columns.Count
                        ' Only the last selected column is incremented, so with composite codes
                        ' the last listed field must be the one that counts up.
                        Dim valor As String = DR(numCampos - 1).ToString() 'Tomamos el valor del último campo de la tabla
                        RespCampo = Tb.Columns(numCampos - 1).ColumnName
                        Return StrExtensiones.Extensiones.STR_IncrementaCodigo(valor)
                    Else
                        Return "000001"
                    End If
                Else
                    Return ""
                End If
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Uses the database, code fields, table and filter stored by the constructor, so it only
        ''' gives meaningful results on a constructed instance.
        ''' </summary>
        Public Overridable Function NuevoCodigo(Optional ByRef RespCampo As String = "") As String
            Return NuevoCodigo(_Db, _CamposCodigo, _Tabla, _FiltroCamposPredefinidos, RespCampo)
        End Function

        ''' <summary>
        ''' Genera los controles a un Layout a partir de la definición de Campos devuelta por la función Database.GetCamposDefinicion de TouchDB
        ''' </summary>
        ''' <param name="DB">Conexión SW.__DB a la BBDD</param>
        ''' <param name="Nombre">Nombre no tabulado de la tabla a la que van referidos los controles.</param>
        ''' <param name="Layout">Control LayoutControl sobre el que se generan los controles</param>
        ''' <param name="EvdebexCampos">Array devuelto por la función Database.GetCamposDefinicion de TouchDB</param>
        ''' <param name="DR_Valores">Fila de datos de la que se toman los valores iniciales. Puede ser Nothing para indicar que estamos en un formulario nuevo y no hay valores iniciales.</param>
        ''' <param name="tabs">Lista de nombres de las pestañas que se generan.</param>
        ''' <param name="camposTab">Lista de nombres de campos por cada pestaña. Ha de haber como máximo un elemeto por elemento en tabs, pero puede haber menos.</param>
        Public Shared Function GeneraControles(ByVal DB As SW.__DB, ByVal Nombre As String, ByVal Layout As DevExpress.XtraLayout.LayoutControl, ByVal EvdebexCampos() As SL.__DB.__Info.EvdebexCampos, ByVal DR_Valores As DataRow,
                                        Optional tabs() As String = Nothing, Optional camposTab() As String = Nothing,
                                        Optional FiltroCamposPredefinidos As String = "",
                                        Optional Subrutina_TextChanged As EventHandler = Nothing, Optional Subrutina_Enter As EventHandler = Nothing, Optional Subrutina_Leave As EventHandler = Nothing,
                                        Optional ByVal Subrutina2_TextChanged As EventHandler = Nothing, Optional Subrutina_Enter2 As EventHandler = Nothing, Optional Subrutina_Leave2 As EventHandler = Nothing,
                                        Optional ByVal tabla As String = "", Optional CampoId As String = "", Optional ByVal CamposCodigo As String = "", Optional ByVal CampoNombre As String = "", Optional ByVal CampoObservaciones As String = "", Optional ByVal CamposLog As String = "", Optional CamposExcluir As String = "", Optional ByVal camposIncluir As String = "", Optional ByVal camposSoloLectura As String = "", Optional MaxNumeroCamposGrupo As Integer = 60) As Boolean
            ' Returns True once all fields are placed. If any exception occurs, it shows the error
            ' and returns the Boolean default, False.
            Try
                ' With no display name, the table name is used as the form name.
                If Nombre = "" Then Nombre = tabla
                Dim esNuevo As Boolean
                If DR_Valores Is Nothing Then
                    esNuevo = True
                Else
                    esNuevo = False
                End If
                '1-Generamos los grupos por defecto
                Dim GPrincipal As DevExpress.XtraLayout.LayoutControlGroup = Nothing
                Dim GPestañas As TabbedControlGroup = Nothing
                Dim GMain As DevExpress.XtraLayout.LayoutControlGroup = Nothing
                Dim GObservaciones As DevExpress.XtraLayout.LayoutControlGroup = Nothing
                Dim GLogs As DevExpress.XtraLayout.LayoutControlGroup = Nothing
                ' GeneraGruposPorDefecto fills the five group variables through ByRef arguments.
                ' Every later placement and the visibility checks at the end depend on them not
                ' being Nothing.
                GeneraGruposPorDefecto(Layout, Nombre, GPrincipal, GPestañas, GMain, GObservaciones, GLogs)
                ' GMain may be replaced by overflow tabs inside the loop, so the first main group
                ' is kept here for the final visibility check and tab selection.
                Dim GrupoInicial As DevExpress.XtraLayout.LayoutControlGroup = GMain 'Marcamos el grupo incial a mostrar 
                ' An empty CamposCodigo splits into one empty entry, which only matches an empty
                ' field name.
                Dim listaCamposClave As String() = CamposCodigo.Split(","c)
                Dim respCampo As String = ""
                Dim strNuevoCodigo As String
                ' A new code is only worked out for new records with code fields. respCampo then
                ' names the column that will receive it.
                If esNuevo And CamposCodigo <> "" Then
                    strNuevoCodigo = NuevoCodigo(DB, CamposCodigo, tabla, FiltroCamposPredefinidos, respCampo)
                Else
                    strNuevoCodigo = ""
                End If
                ' These counters track how many ordinary fields the current main group holds and
                ' how many overflow tabs exist.
                Dim numPestaña As Integer = 0
                Dim numElementosPestañaActual As Integer = 0
                '2-Recorremos los elementos de Defcampos
                For i As Integer = 0 To EvdebexCampos.GetUpperBound(0)
                    Dim EsCampoId As Boolean = False
                    Dim EvdebexCampo As SL.__DB.__Info.EvdebexCampos = EvdebexCampos(i)
                    Dim nombreCampo As String = EvdebexCampo.campo
                    'Obviamos las instrucciones que no estén comprendidas en ( camposIncluir - CamposExcluir)
                    Dim NoMostrar As Boolean
                    ' A field is hidden if it is in CamposExcluir. Otherwise, when camposIncluir
                    ' is neither empty nor "*", it must appear in camposIncluir.
                    NoMostrar = SL.__DB.__SQL.__CampoEstaIncluidoEnListaCampos(nombreCampo, CamposExcluir)
                    If Not NoMostrar Then
                        If camposIncluir <> "" And camposIncluir <> "*" Then NoMostrar = Not SL.__DB.__SQL.__CampoEstaIncluidoEnListaCampos(nombreCampo, camposIncluir)
                    End If
                    Dim EsSoloLectura = False
                    ' Listing a field as read-only forces it to be shown, even if the
                    ' include/exclude lists would hide it.
                    If SL.__DB.__SQL.__CampoEstaIncluidoEnListaCampos(nombreCampo, camposSoloLectura) Then EsSoloLectura = True : NoMostrar = False
                    If Not NoMostrar Then
                        Dim GrupoPadre As DevExpress.XtraLayout.LayoutControlGroup = Nothing
                        'Identificamos si es un campo clave (Id o Codigo)
                        Dim EsClave As Boolean = EvdebexCampo.esClave
                        ' Matching CampoId makes the field both a key and an id. Ids are disabled
                        ' further down. Names are compared case-insensitively.
                        If CampoId.ToUpper = nombreCampo.ToUpper Then
                            EsClave = True
                            EsCampoId = True
                        Else
                            ' Fields named in CamposCodigo count as keys but are not disabled
                            ' here. For existing records that is decided later.
                            For Each CampoClave As String In listaCamposClave
                                If CampoClave.ToUpper = nombreCampo.ToUpper Then EsClave = True : Exit For
                            Next
                        End If
                        'Identificamos en que Tab va el campo.
                        Dim tabArray As String = EvdebexCampo.tab
                        Dim grupoArray As String = EvdebexCampo.grupo
                        'En el caso de que desde SQL no se haya definido un tab, comprobamos si se ha definido dentro del parametro de entrada camposTab
                        If tabArray = "" And grupoArray = "" Then
                            If Not tabs Is Nothing AndAlso Not camposTab Is Nothing Then
                                ' Only pairs present in both arrays are checked, and the first tab
                                ' whose list contains the field wins. With tabs
                                ' {"General","Precios"} and camposTab {"A,B","C"}, field C goes to
                                ' "Precios".
                                Dim ultimoTab As Integer = Math.Min(tabs.GetUpperBound(0), camposTab.GetUpperBound(0))
                                For i2 As Integer = 0 To ultimoTab
                                    If SL.__DB.__SQL.__CampoEstaIncluidoEnListaCampos(nombreCampo, camposTab(i2)) Then tabArray = tabs(i2) : Exit For
                                Next
                            End If
                        End If
                        If grupoArray <> "" Or tabArray <> "" Then
                            ' Three tab names are reserved for the default groups. "Principal"
                            ' maps to GMain, not to GPrincipal.
                            If tabArray = "Log" Then
                                GrupoPadre = GLogs
                            ElseIf tabArray = "Observaciones" Then
                                GrupoPadre = GObservaciones
                            ElseIf tabArray = "Principal" Then
                                GrupoPadre = GMain
                            Else
                                Try
                                    ' Any other tab or group name is resolved through DimeGrupo. A
                                    ' failure is swallowed so the field falls back to automatic
                                    ' placement below.
                                    GrupoPadre = DimeGrupo(Layout.Root, tabArray, grupoArray)
                                Catch ex As Exception
                                    GrupoPadre = Nothing
                                End Try
                            End If
                        End If
                        ' Automatic placement runs only when no group was resolved. Keys go to
                        ' GPrincipal, and the other fields are placed by their name.
                        If GrupoPadre Is Nothing Then
                            If EsClave Then
                                GrupoPadre = GPrincipal
                            Else
                                'Determinamos si el campo debe ir a la pestaña de Log
                                CamposLog = "," & CamposLog.ToUpper & ","
                                ' The list is wrapped in commas so only whole entries match. With
                                ' CamposLog "Alta,Baja", field "BAJA" matches ",BAJA," but a field
                                ' "BA" does not. Log fields are also disabled.
                                If InStr(CamposLog, "," & nombreCampo.ToUpper & ",") <> 0 Then
                                    GrupoPadre = GLogs
                                    EsCampoId = True
                                Else
                                    ' Common name, id and code column names, plus CampoNombre, go
                                    ' to the principal group.
                                    If nombreCampo.ToUpper = "NOMBRE" Or
                                        nombreCampo.ToUpper = "NAME" Or
                                        nombreCampo.ToUpper = "DESCRIPCION" Or
                                        nombreCampo.ToUpper = "ID" Or
                                        nombreCampo.ToUpper = "CODIGO" Or nombreCampo.ToUpper = "CÓDIGO" Or
                                        nombreCampo.ToUpper = "CODE" Or
                                        nombreCampo.ToUpper = CampoNombre?.ToUpper Then
                                        'Determinamos si el campo debe ir a la pestaña Principal
                                        GrupoPadre = GPrincipal
                                    ElseIf nombreCampo.ToUpper = "OBSERVACION" Or
                                           nombreCampo.ToUpper = "OBSERVACIONES" Or
                                           nombreCampo.ToUpper = "DESCRIPTION" Or
                                           nombreCampo.ToUpper = CampoObservaciones?.ToUpper Then
                                        ' Common observation and description names, plus
                                        ' CampoObservaciones, go to the observations group.
                                        GrupoPadre = GObservaciones
                                    ElseIf nombreCampo.ToUpper = "FECHACREA" Or
                                        nombreCampo.ToUpper = "FECHA_CREA" Or
                                        nombreCampo.ToUpper = "FECHACREACION" Or
                                        nombreCampo.ToUpper = "CREATEDATE" Then
                                        ' Creation-date names go to the log group and are
                                        ' disabled. Each audit branch below does the same for its
                                        ' own names.
                                        GrupoPadre = GLogs
                                        EsCampoId = True
                                    ElseIf nombreCampo.ToUpper = "USUCREA" Or
                                        nombreCampo.ToUpper = "USU_CREA" Or
                                         nombreCampo.ToUpper = "USUARIOCREA" Or
                                         nombreCampo.ToUpper = "USUARIO_CREA" Or
                                        nombreCampo.ToUpper = "USUARIOCREACION" Then
                                        GrupoPadre = GLogs
                                        ' Creator-user names go to the log group and are disabled.
                                        EsCampoId = True
                                    ElseIf nombreCampo.ToUpper = "FECHAMODIFICA" Or
                                        nombreCampo.ToUpper = "FECHA_MODIFICA" Or
                                        nombreCampo.ToUpper = "UPDATEDATE" Then
                                        GrupoPadre = GLogs
                                        ' Modification-date names go to the log group and are
                                        ' disabled.
                                        EsCampoId = True
                                    ElseIf nombreCampo.ToUpper = "USUARIOMODIFICA" Or
                                         nombreCampo.ToUpper = "MODIFICADO_POR" Or
                                         nombreCampo.ToUpper = "USUARIO_MODIFICA" Then
                                        GrupoPadre = GLogs
                                        ' Modifier-user names go to the log group and are
                                        ' disabled.
                                        EsCampoId = True
                                    ElseIf nombreCampo.ToUpper = "FECHAANULACION" Or
                                        nombreCampo.ToUpper = "FECHA_ANULACION" Or
                                        nombreCampo.ToUpper = "INVALIDATEDATE" Then
                                        GrupoPadre = GLogs
                                        ' Cancellation-date names go to the log group and are
                                        ' disabled.
                                        EsCampoId = True
                                    ElseIf nombreCampo.ToUpper = "USUARIOANULACION" Or
                                        nombreCampo.ToUpper = "USUARIO_ANULACION" Then
                                        GrupoPadre = GLogs
                                        ' Cancelling-user names go to the log group and are
                                        ' disabled.
                                        EsCampoId = True
                                    Else
                                        'Miramos si hay que crear un nuevo Tab
                                        If numElementosPestañaActual >= MaxNumeroCamposGrupo Then
                                            numPestaña += 1
                                            GMain = DimeGrupo(Layout.Root, "Tab" & numPestaña.ToString, "")
                                            numElementosPestañaActual = 0
                                        End If
                                        ' The count includes the field just placed, so each
                                        ' overflow tab also holds at most MaxNumeroCamposGrupo
                                        ' fields.
                                        GrupoPadre = GMain
                                        numElementosPestañaActual += 1
                                    End If
                                End If
                            End If
                        End If
                        'Valor inicial por defecto.
                        Dim Valor As Object
                        ' New records start with no value. For existing records the row is read by
                        ' column name, so it must contain every shown field, or the exception ends
                        ' generation in the outer handler.
                        If DR_Valores Is Nothing Then
                            Valor = Nothing
                        Else
                            Valor = DR_Valores(nombreCampo)
                        End If
                        'Tipos de datos
                        Dim TipoDatos As ClXtraEditors.TiposDatos
                        ' The basic type from the definition decides first. Otherwise the storage
                        ' kind of text fields is chosen next.
                        If EvdebexCampo.tipoBasico = SL.Datos.TiposBasicos.Bool Then
                            TipoDatos = ClXtraEditors.TiposDatos.Bool
                        ElseIf EvdebexCampo.tipoBasico = SL.Datos.TiposBasicos.Fecha Then
                            TipoDatos = ClXtraEditors.TiposDatos.Fecha
                        ElseIf EvdebexCampo.tipoBasico = SL.Datos.TiposBasicos.Hora Then
                            TipoDatos = ClXtraEditors.TiposDatos.Hora
                        ElseIf EvdebexCampo.tipoBasico = SL.Datos.TiposBasicos.Numerico Then
                            TipoDatos = ClXtraEditors.TiposDatos.Numerico
                        ElseIf DB.TipoConexion = SL.__DB.TiposConexion.MSAccess Then
                            If EvdebexCampo.dataType.ToUpper = "TEXT" Or EvdebexCampo.dataType.ToUpper = "MEMO" Then TipoDatos = ClXtraEditors.TiposDatos.Memo Else TipoDatos = ClXtraEditors.TiposDatos.Texto
                        Else
                            ' For other connections, a length over 150, or 0, gives a memo editor.
                            ' For example, 200 gives Memo and 50 gives Texto.
                            If EvdebexCampo.longitud > 150 Or EvdebexCampo.longitud = 0 Then TipoDatos = ClXtraEditors.TiposDatos.Memo Else TipoDatos = ClXtraEditors.TiposDatos.Texto
                        End If
                        'Título
                        Dim Titulo As String = EvdebexCampo.titulo
                        ' Without a title in the definition, the raw field name is shown as the
                        ' caption.
                        If Titulo = "" Then Titulo = nombreCampo
                        Dim ValorDefecto As String
                        ' Defaults apply only to new records. Existing records always pass an
                        ' empty default.
                        If esNuevo Then
                            ValorDefecto = EvdebexCampo.valorDefecto
                            ' The generated code is used only when the definition gives no
                            ' default, and only for the column NuevoCodigo reported. It is then
                            ' cleared so no other field receives it.
                            If strNuevoCodigo <> "" Then
                                If ValorDefecto = "" Then
                                    If respCampo.ToUpper = nombreCampo.ToUpper Then
                                        ValorDefecto = strNuevoCodigo
                                        strNuevoCodigo = ""
                                    End If
                                End If
                            End If
                        Else
                            ValorDefecto = ""
                        End If
                        Dim SqlSelect As String = EvdebexCampo.sql
                        Dim maestroCampoId As String = EvdebexCampo.maestroCampoId
                        Dim maestroCampoCodigo As String = EvdebexCampo.maestroCampoCodigo
                        Dim maestroCampoDescripcion As String = EvdebexCampo.maestroCampoDescripcion
                        'Para DX incluimos los parámetros en el select
                        If SqlSelect <> "" Then
                            ' Each {{campo}} placeholder in the lookup SQL is replaced with the
                            ' record's value, with single quotes doubled. For example, "WHERE
                            ' Pais='{{Pais}}'" with Pais O'Neil becomes "WHERE Pais='O''Neil'".
                            Do While InStr(SqlSelect, "{{") > 0
                                Dim campoParametro As String = SqlSelect.STR_TextoEntreTexto("{{", "}}", 0)
                                ' An empty name between the braces stops substitution, leaving the
                                ' rest of the SQL as it is.
                                If campoParametro = "" Then Exit Do
                                Dim noEncontrado As Boolean = False
                                Dim strValor As String = ""
                                If DR_Valores IsNot Nothing Then
                                    Try
                                        strValor = DR_Valores(campoParametro).ToString.Replace("'", "''")
                                    Catch
                                        noEncontrado = True
                                    End Try
                                Else
                                    noEncontrado = True
                                End If
                                ' With no row, or no such column in it, the value is taken from
                                ' FiltroCamposPredefinidos instead.
                                If noEncontrado Then strValor = SL.__DB.__SQL.__CondicionSql_DimeValor(campoParametro, FiltroCamposPredefinidos)
                                ' Replace swaps every occurrence of the same placeholder at once,
                                ' so each distinct name is resolved only once.
                                SqlSelect = SqlSelect.Replace("{{" & campoParametro & "}}", strValor)
                            Loop
                        End If
                        'Generamos el control.
                        Dim TipoEdit As ClXtraEditors.TiposEditor = ClXtraEditors.TipoEditor(EvdebexCampo.tipoEditor)
                        If EvdebexCampo.soloLectura Then EsSoloLectura = True
                        ' The first set of handlers goes to GeneraControl. The second set is
                        ' attached separately below.
                        Dim Control As Control = ClXtraEditors.GeneraControl(TipoEdit, TipoDatos, EvdebexCampo.longitud, EvdebexCampo.campo, Nombre, Titulo, Valor,
                            EvdebexCampo.valoresPosibles, esNuevo, ValorDefecto, EvdebexCampo.admiteNulos, FiltroCamposPredefinidos, Nothing, DB,
                            SqlSelect, maestroCampoId, maestroCampoCodigo, maestroCampoDescripcion, EvdebexCampo.sqlSelectName, i,
                            Subrutina_TextChanged, Subrutina_Enter, Subrutina_Leave, EsSoloLectura)
                        ' When no explicit id field is given, key fields of existing records are
                        ' disabled, so their keys cannot be edited. New records keep keys
                        ' editable.
                        If CampoId = "" Then
                            If Not esNuevo Then
                                If EsClave Then
                                    EsCampoId = True
                                End If
                            End If
                        End If
                        If EsCampoId Then Control.Enabled = False

                        Dim expand As Boolean
                        Select Case TipoEdit
                            ' Check editors pass False as NuevoItem's last argument, and every
                            ' other editor passes True.
                            Case ClXtraEditors.TiposEditor.DX_CheckEdit : expand = True
                            Case Else : expand = False
                        End Select
                        Dim constantes As DevExpress.XtraLayout.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Default
                        Dim limitarAltura As Boolean
                        Select Case TipoEdit
                            ' Search lookups get custom size constraints, so their height can be
                            ' capped after insertion.
                            Case ClXtraEditors.TiposEditor.STR_SearchLookupEdit
                                limitarAltura = True
                                constantes = DevExpress.XtraLayout.SizeConstraintsType.Custom
                            Case Else
                                limitarAltura = False
                        End Select
                        ' Check editors report changes through CheckedChanged, so the second
                        ' change handler is attached there instead of TextChanged.
                        If Subrutina2_TextChanged IsNot Nothing Then
                            If TypeOf Control Is DevExpress.XtraEditors.CheckEdit Then
                                AddHandler CType(Control, DevExpress.XtraEditors.CheckEdit).CheckedChanged, Subrutina2_TextChanged
                            Else
                                AddHandler Control.TextChanged, Subrutina2_TextChanged
                            End If
                        End If
                        If Subrutina_Enter2 IsNot Nothing Then AddHandler Control.Enter, Subrutina_Enter2
                        If Subrutina_Leave2 IsNot Nothing Then AddHandler Control.Leave, Subrutina_Leave2

                        ' The height is read before NuevoItem adds the control to the group, and
                        ' it becomes the item's maximum height. The width limit of 999999 leaves
                        ' the width free.
                        Dim alturaOrig As Integer = Control.Height
                        Dim item As DevExpress.XtraLayout.LayoutControlItem = NuevoItem(GrupoPadre, Titulo, nombreCampo, Control, i, Nothing, DevExpress.XtraLayout.Utils.InsertType.Left, constantes, Not expand)
                        If limitarAltura Then
                            item.ControlMaxSize = New Size(999999, alturaOrig)
                        End If
                    End If
                Next
                'Nos aseguramos de que no haya ningún grupo que haya quedado sin elementos y en ese caso que sea invisible.
                If GObservaciones.Items.Count = 0 Then GObservaciones.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ' Default groups that received no fields are hidden.
                If GLogs.Items.Count = 0 Then GLogs.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                If GPrincipal.Items.Count = 0 Then GPrincipal.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                If GMain.Items.Count = 0 Then GMain.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ' This matters when GMain was replaced by an overflow tab: the original main group
                ' is hidden if it stayed empty.
                If GrupoInicial.Items.Count = 0 Then GrupoInicial.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

                'Seleccionamos la primera pestaña en el caso de que solo haya grupos de pestañas
                GPestañas.SelectedTabPage = GrupoInicial

                ' Reached only if every field was placed. The Catch leaves the Boolean default,
                ' False.
                Return True
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        Private Shared Sub cc_EventoTest(sender As Object)
            MsgBox("Evento alcanzado" & vbCrLf & sender.ToString)
        End Sub

        ''' <summary>
        ''' Genera los controles a un Layout a partir de una tabla
        ''' </summary>
        ''' <param name="DB">Conexión SW.__DB a la BBDD</param>
        ''' <param name="Nombre">Nombre no tabulado de la tabla a la que van referidos los controles.</param>
        ''' <param name="Layout">Control LayoutControl sobre el que se generan los controles</param>
        ''' <param name="Tabs">Array de pestañas</param>
        ''' <param name="CamposTab">Array con los campos de cada pestaña.</param>
        ''' <param name="Tabla">Tabla principal en la que se basarán los campos.</param>
        ''' <param name="CondicionUnica">Clave principal en la tabla con la que se obtendrá una fila de valores.(Puede ser "{Nuevo}" para indiciar que estamos en un formulario de registro nuevo).</param>
        ''' <param name="CampoId">Nombre del campo principal:CODIGO, NOMBRE, ID, etc</param>
        ''' <param name="CamposExcluir">Lista de campos que no queremos que se vean (La idea es que si queremos que se vean todos los campos es mucho más fácil hacerlo así.</param>
        ''' <returns></returns>
        Public Shared Function GeneraControles(
            ByVal DB As SW.__DB,
            ByVal Nombre As String,
            ByVal Layout As DevExpress.XtraLayout.LayoutControl,
            ByVal Tabs() As String,
            ByVal CamposTab() As String,
            ByVal Tabla As String,
            Optional ByVal CondicionUnica As String = "{Nuevo}",
            Optional ByVal FiltroCamposPredefinidos As String = "",
            Optional Subrutina_TextChanged As EventHandler = Nothing,
            Optional Subrutina_Enter As EventHandler = Nothing, Optional Subrutina_Leave As EventHandler = Nothing,
            Optional ByVal Subrutina2_TextChanged As EventHandler = Nothing,
            Optional Subrutina_Enter2 As EventHandler = Nothing, Optional Subrutina_Leave2 As EventHandler = Nothing,
            Optional ByRef EvdebexCampos() As SL.__DB.__Info.EvdebexCampos = Nothing,
            Optional ByVal CampoId As String = "", Optional ByVal CamposCodigo As String = "", Optional ByVal CampoNombre As String = "", Optional ByVal CampoObservaciones As String = "", Optional ByVal CamposLog As String = "",
            Optional ByVal CamposExcluir As String = "",
            Optional ByVal camposIncluir As String = "", Optional ByVal camposSoloLectura As String = "", Optional MaxNumeroCamposGrupo As Integer = 60,
            Optional ByVal dt_Schema As DataTable = Nothing) As Boolean
            ' Returns False after showing the error if anything fails, including a missing record.
            Try
                Dim strCampos As String = ""
                ' The per-tab field lists are joined into one list, skipping empty entries. For
                ' example, {"A,B","","C"} gives "A,B,C", and no fields at all gives "*".
                For Each strCampoTab As String In CamposTab
                    If strCampoTab <> "" Then
                        If strCampos <> "" Then strCampos &= ","
                        strCampos &= strCampoTab
                    End If
                Next
                If strCampos = "" Then strCampos = "*"

                ' EvdebexCampos is ByRef, so the caller receives the definitions used to build the
                ' form.
                EvdebexCampos = DB.Info.CamposDefinicion(strCampos, Tabla, dt_Schema)
                Dim dr As DataRow
                Dim esNuevo As Boolean
                ' "{Nuevo}" and an empty condition both mean a new record. The condition is
                ' blanked so it is never used in SQL.
                If CondicionUnica = "{Nuevo}" Or CondicionUnica = "" Then
                    CondicionUnica = ""
                    esNuevo = True
                Else
                    esNuevo = False
                End If
                If esNuevo Then
                    dr = Nothing
                Else
                    ' The same field list is selected with the caller's condition, so the row's
                    ' columns line up with the loaded definitions.
                    dr = DB.DimeDataRow("SELECT " & strCampos & " FROM " & Tabla & " WHERE " & CondicionUnica)
                    If dr Is Nothing Then
                        ' Like "en*" matches every culture name starting with "en", such as en-US
                        ' or en-GB, so the message is in English there and in Spanish elsewhere.
                        If CultureInfo.CurrentUICulture.ToString() Like "en*" Then 'Compartible con ingles desde América hasta Africa
                            Throw New Exception("Datarow not found: " & CondicionUnica)
                        Else
                            Throw New Exception("Registro no encontrado " & CondicionUnica)
                        End If
                    End If
                End If

                ' Assigning the function name sets the return value, which is the result of the
                ' definition-based overload. Tabla is passed as its tabla argument.
                GeneraControles = GeneraControles(DB, Nombre, Layout, EvdebexCampos, dr, Tabs, CamposTab, FiltroCamposPredefinidos, Subrutina_TextChanged, Subrutina_Enter, Subrutina_Leave,
                                          Subrutina2_TextChanged, Subrutina_Enter2, Subrutina_Leave2, Tabla, CampoId, CamposCodigo, CampoNombre, CampoObservaciones, CamposLog,
                                          CamposExcluir, camposIncluir, camposSoloLectura, MaxNumeroCamposGrupo)
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function


        'Objeto Layout con el que podemos automatizar parte de la programación con DevExpress
        Public Sub New(ByVal DB_ As SW.__DB, ByVal nombre_ As String, ByVal layoutControl_ As DevExpress.XtraLayout.LayoutControl, ByVal camposLayout_ As String, ByVal camposSoloLectura_ As String,
                       ByVal evdebexCampos_() As SL.__DB.__Info.EvdebexCampos, Optional ByVal tabs_() As String = Nothing, Optional ByVal camposTab_() As String = Nothing,
                       Optional ByVal DR_Valores_ As DataRow = Nothing, Optional ByVal filtroCamposPredefinidos_ As String = "",
                       Optional ByVal Subrutina_TextChanged_ As EventHandler = Nothing, Optional Subrutina_Enter As EventHandler = Nothing, Optional Subrutina_Leave As EventHandler = Nothing,
                       Optional ByVal descripcion_ As String = "", Optional ByVal tabla_ As String = "", Optional ByVal campoId_ As String = "", Optional ByVal camposCodigo_ As String = "", Optional ByVal campoNombre_ As String = "", Optional ByVal campoObservaciones_ As String = "", Optional ByVal camposLog_ As String = "",
                       Optional ByVal BarraMenu As DevExpress.XtraBars.Bar = Nothing,
                       Optional ByVal BarraEstado As DevExpress.XtraBars.Bar = Nothing,
                       Optional ByVal PSettings As System.Drawing.Printing.PrinterSettings = Nothing,
                       Optional ByVal IdiomaSnap As String = "",
                       Optional ByVal PermisoCrear As Boolean = True, Optional ByVal PermisoEditar As Boolean = True, Optional ByVal PermisoVer As Boolean = True,
                       Optional ByVal RestauraLayout As Boolean = True, Optional ByVal RestauraBarra As Boolean = True, Optional ByVal SufijoNombre As String = "",
                       Optional ByVal camposExcluir_ As String = "",
                       Optional ByVal maxNumeroCamposMain_ As Integer = 60, Optional habilitarTareaGrabar_ As Boolean = False)
            ' These fields are read later by instance methods, such as NuevoCodigo, so they are
            ' set before anything else.
            _Db = DB_
            _Nombre = nombre_
            _SufijoNombre = SufijoNombre
            _Descripcion = descripcion_
            _Layout = layoutControl_
            _CamposLayout = camposLayout_
            _CamposSoloLectura = camposSoloLectura_
            _EvdebexCampos = evdebexCampos_
            Dim strCampos As String = ""
            ' _Campos is the comma list of every named field in the definitions, in definition
            ' order. Entries without a name are skipped.
            For Each defcampo As SL.__DB.__Info.EvdebexCampos In _EvdebexCampos
                Dim nombrecampo As String = defcampo.campo
                If nombrecampo <> "" Then
                    If strCampos <> "" Then strCampos &= ","
                    strCampos &= nombrecampo
                End If
            Next
            _Campos = strCampos
            _Tabla = tabla_
            _FiltroCamposPredefinidos = filtroCamposPredefinidos_
            _CampoId = campoId_
            _CamposCodigo = camposCodigo_
            _CampoNombre = campoNombre_
            _CamposLog = camposLog_
            _CampoObservaciones = campoObservaciones_
            ' With a row and an id field, the condition is built from its value. For example,
            ' CampoId "Id" with value 25 gives "Id=25".
            If DR_Valores_ Is Nothing Then
                _CondicionUnica = ""
            Else
                If _CampoId <> "" Then
                    _CondicionUnica = _CampoId & "=" & DR_Valores_(_CampoId).ToString
                ElseIf _CamposCodigo <> "" Then
                Else
                    _CondicionUnica = ""
                End If
            End If
            ' A record is new only when no row was supplied.
            If _CondicionUnica = "" Then
                If DR_Valores_ Is Nothing Then
                    _EsNuevo = True
                End If
            End If
            ' Save tasks are only enabled for existing records, even if requested.
            _HabilitarTareasGrabar = habilitarTareaGrabar_ And Not _EsNuevo
            ' Without a row, _soloObtenerValores is set. With a row but neither create nor edit
            ' permission, every field becomes read-only.
            If DR_Valores_ Is Nothing Then
                _soloObtenerValores = True

            Else
                If PermisoCrear = False And PermisoEditar = False Then
                    _CamposSoloLectura = _Campos
                End If
            End If
            ' _Rellenando stays True through building, layout and bar setup, and is cleared at the
            ' very end.
            _Rellenando = True
            ' camposLayout_ acts as the include list, and the instance's own Control_TextChanged,
            ' Control_Enter and Control_Leave are attached as the second handler set.
            GeneraControles(DB_, Nombre, layoutControl_, _EvdebexCampos, DR_Valores_, tabs_, camposTab_, _FiltroCamposPredefinidos,
                            Subrutina_TextChanged_, Subrutina_Enter, Subrutina_Leave,
                            AddressOf Control_TextChanged, AddressOf Control_Enter, AddressOf Control_Leave,
                            _Tabla, _CampoId, _CamposCodigo, _CampoNombre, _CampoObservaciones,
                            _CamposLog, camposExcluir_, camposLayout_, _CamposSoloLectura, maxNumeroCamposMain_)
            ' The saved layout is restored only after the controls exist, so their items can be
            ' matched.
            If RestauraLayout Then RestaurarLayout()
            IdiomaParametrosSnap = IdiomaSnap
            PrinterSettings = PSettings

            If Not BarraMenu Is Nothing Then
                Dim strNombreBarra As String
                ' The bar name encodes the mode and permission. For example, Nombre "Clientes"
                ' with no suffix gives "R_New_Clientes" for a new record with create permission.
                ' Without the matching permission it gives "R_Row_Clientes".
                If EsNuevo = True And PermisoCrear Then
                    strNombreBarra = "R_New_" & Nombre & SufijoNombre
                ElseIf EsNuevo = False And PermisoEditar Then
                    strNombreBarra = "R_Edit_" & Nombre & SufijoNombre
                Else
                    strNombreBarra = "R_Row_" & Nombre & SufijoNombre
                End If
                BarraMenus = New __XtraBar(BarraMenu.Manager, strNombreBarra, "{UserProgramData}", False, False, True)
                With BarraMenu.Manager
                    ' BeginUpdate/EndUpdate batch the creation of print, button and status
                    ' controls into one bar manager update.
                    .BeginUpdate()
                    BarraPrincipal_GeneraControlesImpresion(BarraMenu)
                    BarraPrincipal_GeneraControlesBotones(BarraMenu, PermisoCrear, PermisoEditar, PermisoVer)
                    If Not BarraEstado Is Nothing Then
                        BarraEstado_GeneraControles(BarraEstado)
                    End If
                    .EndUpdate()
                End With
                ' The bar layout is restored after its buttons exist.
                If RestauraBarra Then BarraMenus.RecuperarLayout()
            End If
            _Rellenando = False
            ' The change flag is reset after construction, once the controls have been filled with
            ' their initial values.
            HayCambios = False
        End Sub

    End Class


End Class
