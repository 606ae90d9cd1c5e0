' Loads a report definition from the ZI_ tables into memory so it can be printed. The constructor
' drives the load once the database connects: one ZI_INFORMES row supplies page, printer and
' connection settings, then ZI_TABLAS and ZI_ESTILOS fill the table and style collections. Each
' ZI_SECCIONES row then becomes a section, and its ZI_OBJETOS rows are loaded straight after it.
' Every query is limited by the clause that DimeCondicionInforme builds from the report name. When
' asked to, the user is prompted for report variables before any section is read, and the answers
' are substituted into section SQL fragments and object values as they load.
Imports System.Data
Imports DorraLor
Imports SW
Imports SL
Imports System.Windows
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports StrExtensiones.Extensiones

Public Class __Informe

    ''' <summary>
    ''' Five printer names, indices 0 to 4, filled in order from the IMPRESORA to IMPRESORA5 columns
    ''' by LeerDatosInforme.
    ''' </summary>
    Public Impresora(4) As String

    Public Property Informe As String
    Public Property Motor As String
    Public Property Capitulo As String
    Public Property Nombre As String
    Public Property Accion_Ko As String
    Public Property Accion_Ok As String
    Public Property Calidad As Integer
    ''' <summary>
    ''' True only when the ORIENTACION column holds 2.
    ''' </summary>
    Public Property Apaisado As Boolean
    Public Property Ancho_Papel As Double
    Public Property Alto_Papel As Double
    Public Property Papel As String
    Public Property Coef_Y As Double
    Public Property Coef_X As Double
    Public Property Y_Ini As Double
    Public Property X_Ini As Double
    ''' <summary>
    ''' When empty, dbDatos hands back db itself instead of opening a second connection.
    ''' </summary>
    Public Property Conexion As String
    ''' <summary>
    ''' Filled from the report row's CONDICION column; the Condicion property appends it to
    ''' condicionImpresion.
    ''' </summary>
    Public Property FiltroComunTodasLasSecciones As String
    Public Property N_Copias As Integer
    Public Property ColEstilos As ColEstilos
    Public Property ColSecciones As ColSecciones
    Public Property ColTablas As ColTablas
    Public Property db As SW.__DB
    Public Property condicionImpresion As String

    Private _Variables() As String
    ''' <summary>
    ''' Whole-array access; the setter keeps the caller's array reference, so later changes through
    ''' either reference are seen by both.
    ''' </summary>
    Property Variables() As String()
        Get
            Return _Variables

        End Get
        Set(ByVal Value() As String)
            _Variables = Value
        End Set
    End Property
    ''' <summary>
    ''' Indexed overload. Reading needs an existing array and an index inside it, while writing
    ''' grows the array as needed.
    ''' </summary>
    Property Variables(ByVal I As Integer) As String
        Get
            Return _Variables(I)
        End Get
        Set(ByVal Value As String)
            ' ReDim Preserve creates the array when it is Nothing and keeps existing entries when
            ' growing. For example, an array with upper bound 2 set at index 5 grows to upper
            ' bound 5, and indices 3 and 4 stay Nothing.
            If _Variables Is Nothing OrElse I > _Variables.GetUpperBound(0) Then ReDim Preserve _Variables(I)
            _Variables(I) = Value
        End Set
    End Property

    Private Property _dbDatos As SW.__DB
    ''' <summary>
    ''' Connection used for report data. With an empty Conexion the main db is returned; otherwise a
    ''' connection is opened on first read and cached in _dbDatos. If opening fails a message is
    ''' shown and _dbDatos is returned as it stands; while it stays Nothing, the next read tries
    ''' again.
    ''' </summary>
    ReadOnly Property dbDatos() As SW.__DB
        Get
            If Conexion = "" Then
                Return db
            Else
                If _dbDatos Is Nothing Then
                    ' Success needs nothing further; only failure is reported.
                    If IniciarBaseDatos(_dbDatos, Conexion, Nothing) Then
                    Else
                        Util.DarMensaje("No se pudo iniciar " & Conexion)
                    End If
                End If
                Return _dbDatos
            End If
        End Get
    End Property


    ''' <summary>
    ''' Reads the SUBSECCION column of the given section of this report. The result is True only
    ''' when the value is non-empty and converts to an integer above zero, so "3" gives True while
    ''' "0" or an empty result gives False.
    ''' </summary>
    Function HaySubseccion(ByVal seccion As Integer) As Boolean
        Dim cad As String = db.DimeValorCampo("SELECT SUBSECCION FROM ZI_SECCIONES WHERE " _
                                              & DimeCondicionInforme() _
                                              & " AND SECCION=" & seccion)
        If cad <> "" Then
            If cad.A_Integer > 0 Then
                Return True
            End If
        End If
        Return False
    End Function


    ''' <summary>
    ''' Returns the TIPO column of one object of one section, exactly as DimeValorCampo reports it.
    ''' </summary>
    Function DimeTipoObjeto(ByVal seccion As Integer, ByVal objeto As Integer) As String
        Return db.DimeValorCampo("SELECT TIPO FROM ZI_OBJETOS WHERE " _
                                 & DimeCondicionInforme() _
                                 & " AND SECCION=" & seccion _
                                 & " AND OBJETO=" & objeto.ToString)
    End Function

    ''' <summary>
    ''' Joins the caller's print filter and the report-wide filter with AND. For example, "A=1" and
    ''' "B=2" give "A=1 AND B=2", only "B=2" gives "B=2", and both empty give "". No parentheses are
    ''' added, so SQL operator precedence applies across the two parts.
    ''' </summary>
    ReadOnly Property Condicion() As String
        Get
            Dim cad As String = condicionImpresion
            If FiltroComunTodasLasSecciones <> "" Then
                If cad <> "" Then
                    cad = cad & " AND "
                End If
                cad = cad & FiltroComunTodasLasSecciones
            End If
            Return cad
        End Get
    End Property

    ''' <summary>
    ''' The collections are created before the connection check, so the object always has empty
    ''' collections even when nothing is loaded. Variables are stored before loading, and
    ''' preguntaVariables decides whether the user is prompted.
    ''' </summary>
    Sub New(ByVal db_ As SW.__DB, ByVal Informe_ As String, ByVal condicionImpresion_ As String, ByVal Variables_() As String, ByVal preguntaVariables As Boolean)
        db = db_
        Informe = Informe_
        condicionImpresion = condicionImpresion_
        Variables = Variables_
        ColEstilos = New ColEstilos
        ColSecciones = New ColSecciones
        ColTablas = New ColTablas

        ' OrElse short-circuits, so Conectar is never called on a Nothing db. A failed connection
        ' leaves every loaded property at its default.
        If db Is Nothing OrElse Not db.Conectar Then Exit Sub

        ' The Boolean result is not checked. A missing report row or a cancelled variable prompt
        ' leaves the object partly or wholly unloaded.
        LeerDatosInforme(preguntaVariables)
    End Sub

    ''' <summary>
    ''' Shows a modal help list of the placeholder syntax, the current combined condition and the
    ''' program variables. It returns True after the dialog closes. On an exception it shows the
    ''' error and falls off the end, so it returns the Boolean default False.
    ''' </summary>
    Function InfoVariables() As Boolean
        Try
            Dim f As New SW.FListaMensajes
            If Condicion <> "" Then
                ' The @@C@@ line is written only when Condicion is non-empty.
                f.NuevaLinea("Condición @@C@@=" & Condicion)
            End If
            f.NuevaLinea("")

            f.NuevaLinea("Imprimir campos en líneas de texto:")
            f.NuevaLinea("   Insertar {{Campo:Formato}} en el texto")
            f.NuevaLinea("")

            f.NuevaLinea("Variables numéricas:")
            f.NuevaLinea("   @@N1:Formato@@")
            f.NuevaLinea("")

            f.NuevaLinea("Variables de entorno:")
            f.NuevaLinea("   @@E.Informe@@")
            f.NuevaLinea("   @@E.Copia@@")
            f.NuevaLinea("   @@E.Condicion@@")
            f.NuevaLinea("   @@E.Fecha@@")
            f.NuevaLinea("   @@E.Equipo@@")
            f.NuevaLinea("   @@E.Usuario@@")
            f.NuevaLinea("   @@E.Directorio@@")
            f.NuevaLinea("   @@E.Programa@@")
            f.NuevaLinea("   @@E.Version@@")
            f.NuevaLinea("   @@E.OS@@")
            f.NuevaLinea("   @@E.Plataforma@@")
            f.NuevaLinea("   @@E.OS_Version@@")
            f.NuevaLinea("   ")
            f.NuevaLinea("   ")

            f.NuevaLinea("Variables de programa:  @@P.variable@@")
            ' Each entry of Variables is listed exactly as stored.
            If Variables IsNot Nothing Then
                For Each s As String In Variables
                    f.NuevaLinea(s)
                Next
            Else
                f.NuevaLinea("No hay variables de programa definidas en el informe")
                f.NuevaLinea("")
            End If
            f.NuevaLinea("   ")

            f.NuevaLinea("Formatos:")
            f.NuevaLinea("   Texto SQL:        TSQL, TextoSql, SqlText,''")
            f.NuevaLinea("   Número SQL:       NSQL, NumeroSql, SqlNumber")
            f.NuevaLinea("   Fecha SQL:        FSQL, FechaSql, SqlDate")
            f.NuevaLinea("   Fecha y hora SQL: FHSQL, FechaSql_H, FechaHoraSql, SqlDateTime")
            f.NuevaLinea("   Boolean SQL:      BoolSql, BooleanSql, SqlBool, SqlBoolean")
            f.NuevaLinea("   Formato .Net:     Otros")

            f.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            f.Dispose()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Builds the report filter used by every query in this class. With aliasTabla "t" the result
    ''' is "t.INFORME=" followed by the report name as quoted by PonComillas; without an alias the
    ''' prefix is dropped.
    ''' </summary>
    Function DimeCondicionInforme(Optional ByVal aliasTabla As String = "") As String
        If aliasTabla <> "" Then aliasTabla = aliasTabla & "."
        Return aliasTabla & "INFORME=" & db.SQL.PonComillas(Informe)
    End Function


    ''' <summary>
    ''' Reads the first ZI_INFORMES row of this report into the properties. With no row it returns
    ''' False and touches nothing. The result is that of LeerDatosSecciones, because table and style
    ''' loading always return True.
    ''' </summary>
    Private Function LeerDatosInforme(ByVal preguntaVariables As Boolean) As Boolean
        Dim cad = "SELECT * FROM ZI_INFORMES WHERE " & DimeCondicionInforme()

        Dim dt As DataTable = db.DataTable(cad, Nothing, "Table", False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
        Dim dr As DataRow = dt.Rows(0)

        Accion_Ko = dr("ACCION_KO").ToString
        Accion_Ok = dr("ACCION_OK").ToString
        Alto_Papel = db.A_Double(dr("ALTO_PAPEL"))
        Ancho_Papel = db.A_Double(dr("ANCHO_PAPEL"))
        Calidad = db.A_Integer(dr("CALIDAD"))
        Capitulo = dr("CAPITULO").ToString
        Coef_X = db.A_Double(dr("COEF_X"))
        Coef_Y = db.A_Double(dr("COEF_Y"))
        ' The report-level CONDICION goes to FiltroComunTodasLasSecciones, not to
        ' condicionImpresion; both are combined later by Condicion.
        FiltroComunTodasLasSecciones = dr("CONDICION").ToString
        Conexion = dr("CONEXION").ToString
        Impresora(0) = dr("IMPRESORA").ToString
        Impresora(1) = dr("IMPRESORA2").ToString
        Impresora(2) = dr("IMPRESORA3").ToString
        Impresora(3) = dr("IMPRESORA4").ToString
        Impresora(4) = dr("IMPRESORA5").ToString
        N_Copias = db.A_Integer(dr("N_COPIAS"))
        Nombre = dr("NOMBRE").ToString

        Dim o As Integer = db.A_Integer(dr("ORIENTACION"))
        ' Any ORIENTACION other than 2, including 0, 1 or an unconvertible value, gives portrait.
        Select Case o
            Case 2
                Apaisado = True
            Case Else
                Apaisado = False
        End Select

        Papel = dr("PAPEL").ToString
        X_Ini = db.A_Double(dr("X_INI"))
        Y_Ini = db.A_Double(dr("Y_INI"))
        Motor = dr("MOTOR").ToString

        ' Tables and styles load before sections, so they are in place before the variable prompt
        ' that LeerDatosSecciones may raise.
        LeerDatosTablas()
        LeerDatosEstilos()
        Return LeerDatosSecciones(preguntaVariables)
    End Function

    ''' <summary>
    ''' Empties and rebuilds the table collection from ZI_TABLAS, ordered by TABLA, with the table
    ''' name as key. An empty result still returns True, leaving an empty collection.
    ''' </summary>
    Function LeerDatosTablas() As Boolean
        Dim n As Integer = ColTablas.Count
        ' Removal runs from Count down to 1 so that deleting an item never shifts the indices
        ' still to be removed.
        For I As Integer = n To 1 Step -1
            ColTablas.Remove(I)
        Next
        ' A new instance replaces the one just emptied, so anything still holding the old
        ' reference sees an empty collection.
        ColTablas = New ColTablas
        Dim CadenaSQL As String = "SELECT TABLA,ALIAS,RELACION FROM ZI_TABLAS WHERE " & DimeCondicionInforme() & " ORDER BY TABLA"
        Dim dt As DataTable = db.DataTable(CadenaSQL, Nothing, "Table", False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True

        For Each dr As DataRow In dt.Rows
            Dim k As String = dr(0).ToString
            ColTablas.Add(k, (dr(1).ToString), (dr(2).ToString), k)
        Next
        Return True
    End Function

    Function LeerDatosEstilos() As Boolean
        Dim n As Integer = ColEstilos.Count
        For I As Integer = n To 1 Step -1
            ColEstilos.Remove(I)
        Next
        Dim a As String = "SELECT * FROM ZI_ESTILOS WHERE (" _
            & DimeCondicionInforme() _
            & " OR INFORME='-TODOS-') ORDER BY INFORME DESC,ESTILO"
        Dim dt As DataTable = db.DataTable(a, Nothing, "Table", False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True

        For Each dr As DataRow In dt.Rows
            Dim k As String = dr("INFORME").ToString & "~" & dr("ESTILO").ToString
            ' Bold, italic and underline become True for any non-zero integer; for example,
            ' NEGRITA 1 gives bold.
            ColEstilos.Add((dr("NOMBRE").ToString), (dr("FUENTE").ToString),
                           db.A_Double(dr("TAMANO")),
                           db.A_Integer(dr("NEGRITA")) <> 0,
                           db.A_Integer(dr("CURSIVA")) <> 0,
                           db.A_Integer(dr("SUBRAYADA")) <> 0, (dr("ESTILO").ToString), k)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Builds one field definition per ZI_VARIABLES row of the report, in ORDEN order, and shows
    ''' them in an FEdicion dialog. It returns the row of entered values when the user confirms. It
    ''' returns Nothing when there are no rows, and, by falling off the end, when the dialog is not
    ''' confirmed.
    ''' </summary>
    Private Function __Obsoleto_CargarVariables() As DataRow
        Try
            Dim cad As String = "SELECT * FROM ZI_VARIABLES WHERE INFORME=" & db.SQL.PonComillas(Informe) & " ORDER BY ORDEN"
            Dim dt As DataTable = db.DataTable(cad, Nothing, "Table", False)
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
            Dim n As Integer = dt.Rows.Count
            ' The upper bound n - 1 is valid because the check above guarantees at least one row.
            Dim defcampos(n - 1) As SL.__DB.__Info.EvdebexCampos
            For i As Integer = 0 To n - 1
                Dim dr As DataRow = dt.Rows(i)
                defcampos(i).campo = dr("Orden").ToString
                defcampos(i).titulo = dr("Descripcion").ToString
                defcampos(i).descripcion = dr("Descripcion").ToString

                ' tipo SQL
                Select Case dr("Tipo").ToString.ToUpper
                    ' Type codes are matched case-insensitively through ToUpper; for example,
                    ' "decimal" becomes "DECIMAL" and maps to decimal. Any code not listed,
                    ' including an empty one, falls to varchar.
                    Case "F", "FECHA", "DATE", "DATETIME", "D"
                        defcampos(i).dataType = "datetime"
                    Case "B", "BIT", "CHECK", "CH", "BOOL", "BOOLEAN"
                        defcampos(i).dataType = "bit"
                    Case "N", "NUMERO", "NÚMERO", "SINGLE", "FLOAT", "DOUBLE", "L", "LONG", "I", "INT", "INTEGER", "DEC", "DECIMAL"
                        ' The nested match separates integer and decimal names. The remaining
                        ' numeric names, N, NUMERO, NÚMERO, SINGLE, FLOAT and DOUBLE, become
                        ' float.
                        Select Case dr("Tipo").ToString.ToUpper
                            Case "I", "INT", "INTEGER", "L", "LONG"
                                defcampos(i).dataType = "int"
                            Case "DEC", "DECIMAL"
                                defcampos(i).dataType = "decimal"
                            Case Else
                                defcampos(i).dataType = "float"
                        End Select
                    Case "M", "MEMO", "TEXT"
                        defcampos(i).dataType = "text"
                    Case Else
                        defcampos(i).dataType = "varchar"
                        ' Only the varchar case sets an editor type here; other types keep the
                        ' structure's default unless possible values are given below.
                        defcampos(i).tipoEditor = "TextBox"
                End Select

                ' The SQL type is derived from the chosen dataType and depends on whether the
                ' database uses Oracle types.
                defcampos(i).tipoSQL = SL.Datos.TipoSqlDadoDataType(defcampos(i).dataType, 0, 0, 0, db.UsarTiposOracle, defcampos(i).tipoBasico)

                If db.A_Boolean(dr("CH_REQUERIDO")) Then
                    defcampos(i).admiteNulos = False
                Else
                    defcampos(i).admiteNulos = True
                End If
                Dim formato As String = dr("formato").ToString
                Dim valorMinimo As String = dr("valor_minimo").ToString
                Dim valorMaximo As String = dr("valor_maximo").ToString
                Dim valoresPosibles As String = dr("valores_posibles").ToString
                Dim valorDefecto As String = dr("valor_defecto").ToString
                defcampos(i).sql = dr("Origen").ToString
                defcampos(i).valorDefecto = valorDefecto
                defcampos(i).valoresPosibles = valoresPosibles
                ' A non-empty list of possible values switches the editor to ComboBox, overriding
                ' TextBox.
                If defcampos(i).valoresPosibles <> "" Then defcampos(i).tipoEditor = "ComboBox"

            Next

            Dim f As New DorraLor.FEdicion(db, "Variables", "Variables", "*", "", defcampos, Nothing, "", True, True, True)
            If f.ShowDialog = DialogResult.OK Then
                Return f.strLayout.DrValores
            End If
        Catch ex As Exception
            ' The original exception is kept as InnerException of the new one.
            Throw New Exception("Error cargando variables", ex)
        End Try
    End Function

    ''' <summary>
    ''' Empties the sections, optionally prompts for report variables, then adds one section per
    ''' ZI_SECCIONES row in ORDEN_SECCION order. Each section's objects are loaded straight after it
    ''' is added, because LeerDatosObjetos looks the section up by key. A cancelled prompt returns
    ''' False and leaves the collection empty.
    ''' </summary>
    Function LeerDatosSecciones(ByVal preguntaVariables As Boolean) As Boolean

        Dim n As Integer = ColSecciones.Count
        For I As Integer = n To 1 Step -1
            ColSecciones.Remove(I)
        Next

        ' The variable helper is created even without prompting and is passed on to the objects,
        ' but substitution happens only when preguntaVariables is True.
        Dim rv As New DorraLor.__Variables(db, "ZI_VARIABLES", "INFORME", "ORDEN", "Descripcion", "Tipo", "CH_REQUERIDO", "Formato", "VALOR_MINIMO", "VALOR_MAXIMO", "Origen", "Multiseleccion", "VALORES_POSIBLES", "VALOR_DEFECTO", "Orden")
        If preguntaVariables Then
            If Not rv.PreguntarVariables(Informe) Then
                Util.DarMensaje("Cancelado")
                Return False
            End If
        End If

        Dim CadenaSQL As String = "SELECT * FROM ZI_SECCIONES WHERE " _
            & DimeCondicionInforme() _
            & " ORDER BY ORDEN_SECCION"
        Dim dt As DataTable = db.DataTable(CadenaSQL, Nothing, "Table", False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
        For Each dr As DataRow In dt.Rows
            ' These locals share names with the Nombre and Condicion properties and shadow them
            ' inside the loop, so the assignments below leave the report's own properties
            ' unchanged.
            Dim Nombre As String
            Dim Campos As String
            Dim Tablas As String
            Dim Relacion As String
            Dim Condicion As String
            Dim Agrupacion As String
            Dim Orden As String
            Dim SS1 As Integer
            Dim SS1_V As String
            Dim SS2 As Integer
            Dim SS2_V As String
            Dim SS3 As Integer
            Dim SS3_V As String
            Dim SS4 As Integer
            Dim SS4_V As String
            Dim SS5 As Integer
            Dim SS5_V As String
            Dim ISQL As String

            Dim numeroSeccion As Integer = db.A_Integer(dr("SECCION"))
            ' Key format "S" plus the section number; for example, SECCION 3 gives "S3".
            ' LeerDatosObjetos builds the same key to find the section.
            Dim k = "S" & numeroSeccion.ToString
            Nombre = dr("NOMBRE").ToString
            Campos = dr("CAMPOS").ToString
            Tablas = dr("TABLAS").ToString
            Relacion = dr("RELACION").ToString
            Condicion = dr("CONDICION").ToString
            Agrupacion = dr("AGRUPACION").ToString
            Orden = dr("ORDEN").ToString
            ISQL = dr("ISQL").ToString

            ' Only these seven SQL fragments get variable substitution. The name, the subsection
            ' VARIABLES strings and VAR_SUBINFORME are stored exactly as read.
            If preguntaVariables Then
                Campos = rv.ReemplazaVariables(Campos, "")
                Tablas = rv.ReemplazaVariables(Tablas, "")
                Relacion = rv.ReemplazaVariables(Relacion, "")
                Condicion = rv.ReemplazaVariables(Condicion, "")
                Agrupacion = rv.ReemplazaVariables(Agrupacion, "")
                Orden = rv.ReemplazaVariables(Orden, "")
                ISQL = rv.ReemplazaVariables(ISQL, "")
            End If

            ' Up to five subsection numbers, each paired with its VARIABLES string. HaySubseccion
            ' treats only a first SUBSECCION above zero as present.
            SS1 = db.A_Integer(dr("SUBSECCION"))
            SS1_V = dr("VARIABLES").ToString
            SS2 = db.A_Integer(dr("SUBSECCION2"))
            SS2_V = dr("VARIABLES2").ToString
            SS3 = db.A_Integer(dr("SUBSECCION3"))
            SS3_V = dr("VARIABLES3").ToString
            SS4 = db.A_Integer(dr("SUBSECCION4"))
            SS4_V = dr("VARIABLES4").ToString
            SS5 = db.A_Integer(dr("SUBSECCION5"))
            SS5_V = dr("VARIABLES5").ToString
            Dim VarSubinf As String = dr("VAR_SUBINFORME").ToString
            Dim ss1_omitir_condicion As Boolean = db.A_Boolean(dr("SS1_OMITIR_CONDI"))
            Dim ss2_omitir_condicion As Boolean = db.A_Boolean(dr("SS2_OMITIR_CONDI"))
            Dim ss3_omitir_condicion As Boolean = db.A_Boolean(dr("SS3_OMITIR_CONDI"))
            Dim ss4_omitir_condicion As Boolean = db.A_Boolean(dr("SS4_OMITIR_CONDI"))
            Dim ss5_omitir_condicion As Boolean = db.A_Boolean(dr("SS5_OMITIR_CONDI"))
            Dim omitir_condicion As Boolean = db.A_Boolean(dr("OMITIR_CONDICION"))
            Dim INCR_Y_INI As Double = db.A_Double(dr("INCR_Y_INI"))

            ' Integer flag columns become True when non-zero. The key k is passed last.
            ColSecciones.Add(Nombre,
                             db.A_Integer(dr("ORDEN_SECCION")),
                             dr("PAGINAS").ToString,
                             db.A_Integer(dr("LINEAS")) <> 0,
                             db.A_Double(dr("SALTO_LINEA")),
                             db.A_Double(dr("INCR_X")),
                             db.A_Double(dr("X_INI")),
                             db.A_Double(dr("Y_INI")),
                             db.A_Double(dr("X_MAX")),
                             db.A_Double(dr("Y_MAX")),
                             Campos, Tablas, Relacion, Condicion, Agrupacion, Orden, SS1, SS1_V, SS2, SS2_V, SS3, SS3_V, SS4, SS4_V, SS5, SS5_V,
                             db.A_Integer(dr("CH_DISTINCT")) <> 0,
                             db.A_Integer(dr("LIN_SALTA_PAG")) <> 0,
                             db.A_Integer(dr("SECCION")),
                             db.A_Integer(dr("SALTO_PAG")),
                             dr("CAMPO_UNICO").ToString,
                             db.A_Integer(dr("PREGUNTAR_COLUMNA")) <> 0,
                             db.A_Integer(dr("PREGUNTAR_LINEA")) <> 0,
                             dr("TIPO_COORDENADAS").ToString,
                             dr("SUBINFORME").ToString, VarSubinf, ss1_omitir_condicion, ss2_omitir_condicion, ss3_omitir_condicion, ss4_omitir_condicion, ss5_omitir_condicion, ISQL, omitir_condicion, INCR_Y_INI, k)

            ' The section has just been added under "S" plus numeroSeccion, which LeerDatosObjetos
            ' needs.
            LeerDatosObjetos(preguntaVariables, numeroSeccion, rv)
        Next
        Return True
    End Function

    Private Function __Obsoleto__ReemplazaVariables(ByVal drVariables As DataRow, ByRef CadenaTexto As String, Optional ByRef FormatoFechas As String = "") As String
        Try
            Dim cad As String = CadenaTexto
            ' para formulario que pregunta el usuario
            If Trim(cad) <> "" Then
                Dim i = InStr(cad, "¿¿")
                If i > 0 Then
                    ' j is the first "??" anywhere in the text. A prompt is handled only when that
                    ' occurrence lies after the "¿¿".
                    Dim j = InStr(cad, "??")
                    If j > i Then
                        Dim a, b As String
                        Dim s As String
                        If i = 1 Then
                            a = ""
                        Else
                            a = Left(cad, i - 1)
                        End If
                        ' Worked example: for "X¿¿Fecha{FECHA}??Y", i = 2, j = 16 and the length
                        ' is 18. That gives a = "X", b = Right(cad, 1) = "Y" and the prompt text
                        ' Mid(cad, 4, 12) = "Fecha{FECHA}".
                        b = Right(cad, Len(cad) - j - 1)
                        cad = Mid(cad, i + 2, j - i - 2)
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        If InStr(cad, "{FECHA}") > 0 Then
                            cad = cad.Replace("{FECHA}", "")
                            ' The loop ends only when IsDate accepts the reply; an empty reply, as
                            ' InputBox returns on cancel, is asked again.
                            While True
                                s = InputBox(cad)
                                If IsDate(s) Then
                                    cad = db.SQL.A_Fecha(DateValue(s), False)
                                    Exit While
                                End If
                                MsgBox("Fecha incorrecta" & vbLf & s)
                            End While
                        ElseIf InStr(cad, "{NUMERO}") > 0 Then
                            cad = cad.Replace("{NUMERO}", "")
                            s = InputBox(cad)
                            cad = Format(s.A_Double, "")
                        Else
                            cad = cad.Replace("{TEXTO}", "")
                            s = InputBox(cad)
                            cad = s
                        End If

                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                        s = a & cad & b
                        ' The rebuilt text goes through the whole method again, so each call
                        ' answers one prompt. The recursion passes an empty FormatoFechas, so when
                        ' a prompt is present the @@V substitution has already happened with the
                        ' default date format before this call's second pass runs.
                        cad = __Obsoleto__ReemplazaVariables(drVariables, s, "")
                    End If
                End If
            End If

            If drVariables IsNot Nothing Then
                Dim ta As DataTable = drVariables.Table
                Dim ii As Integer
                ' Columns are walked 1-based, and ii - 1 is the zero-based index into the row.
                For ii = 1 To ta.Columns.Count
                    Dim til As String = ta.Columns(ii - 1).ColumnName
                    Dim s As String = "@@V" & til & "@@"
                    Dim t As String = "@@VS" & til & "@@"
                    Dim K As Integer
                    K = InStr(cad, s)
                    Dim J As Integer
                    J = InStr(cad, t)
                    If K > 0 Or J > 0 Then
                        Dim cadSql As String = ""
                        Dim cadVar As String = drVariables(ii - 1).ToString
                        Dim cadSql2 As String
                        ' The branch is chosen by the runtime type of the value. A DBNull value
                        ' matches none of the listed types and takes the last branch.
                        If drVariables(ii - 1).GetType Is Type.GetType("System.DateTime") Then
                            If IsDate(drVariables(ii - 1)) Then
                                cadSql2 = db.SQL.A_Fecha(CDate(drVariables(ii - 1)), True)
                                ' "" uses the SQL literal with time, "SQL" the SQL literal without
                                ' time, "SQL_H" the literal with time, and any other text is a
                                ' .NET date format. For example, "dd/MM/yyyy" sets only the @@V
                                ' value, while @@VS always gets the literal with time.
                                If FormatoFechas = "" Then
                                    cadVar = cadSql2
                                ElseIf FormatoFechas = "SQL" Then
                                    cadVar = db.SQL.A_Fecha(CDate(drVariables(ii - 1)), False)
                                ElseIf FormatoFechas = "SQL_H" Then
                                    cadVar = db.SQL.A_Fecha(CDate(drVariables(ii - 1)), True)
                                Else
                                    cadVar = Format(CDate(drVariables(ii - 1)), FormatoFechas)
                                End If
                            Else
                                cadVar = ""
                                cadSql2 = "NULL"
                            End If
                        ElseIf drVariables(ii - 1).GetType Is Type.GetType("System.Int32") Then
                            cadSql2 = cadVar
                        ElseIf drVariables(ii - 1).GetType Is Type.GetType("System.Double") Then
                            cadSql2 = db.SQL.FormateaValor(cadVar, SL.Datos.TiposBasicos.double_)
                        ElseIf drVariables(ii - 1).GetType Is Type.GetType("System.Decimal") Then
                            cadSql2 = db.SQL.FormateaValor(cadVar, SL.Datos.TiposBasicos.double_)
                        ElseIf drVariables(ii - 1).GetType Is Type.GetType("System.Boolean") Then
                            cadSql2 = db.SQL.FormateaValor(cadVar, SL.Datos.TiposBasicos.booleano)
                        Else
                            cadSql2 = db.SQL.FormateaValor(cadVar, 2)
                        End If

                        cad = cad.Replace(s, cadVar)
                        cad = cad.Replace(t, cadSql2)
                    End If
                Next
            End If

            Return cad

        Catch ex As Exception
            Util.MostrarError(ex, "")
            ' After the error is shown, the function returns an empty string.
            __Obsoleto__ReemplazaVariables = ""
        End Try

    End Function


    ''' <summary>
    ''' Empties and reloads the objects of one section from ZI_OBJETOS, ordered by SECCION, ORDEN,
    ''' Y1 and X1. When prompting, text objects may ask for observations and all values get variable
    ''' substitution. The section must already be in ColSecciones under "S" plus its number.
    ''' </summary>
    Function LeerDatosObjetos(ByVal preguntaVariables As Boolean, numeroSeccion As Integer, Optional ByVal var As DorraLor.__Variables = Nothing) As Boolean
        Dim n As Integer = ColSecciones("S" & numeroSeccion).ColObjetos.Count
        For I As Integer = n To 1 Step -1
            ColSecciones("S" & numeroSeccion).ColObjetos.Remove(I)
        Next
        Dim b As String = " AND SECCION=" & numeroSeccion & " "
        Dim CadenaSQL As String = "SELECT * FROM ZI_OBJETOS WHERE " _
            & DimeCondicionInforme() _
            & b _
            & " ORDER BY SECCION,ORDEN,Y1,X1"
        Dim dt As DataTable = db.DataTable(CadenaSQL, Nothing, "Table", False)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
        For Each dr As DataRow In dt.Rows
            Dim Tipo As String
            Dim Valor As String
            Dim Multilinea As Boolean

            Dim Seccion As Integer = db.A_Integer(dr("SECCION"))
            Tipo = dr("TIPO").ToString
            Valor = dr("VALOR").ToString

            Multilinea = db.A_Integer(dr("MULTILINEA")) <> 0

            If preguntaVariables Then
                ' Only type "T" objects carrying {OBS} are prompted. The marker is removed, the
                ' rest becomes the question, and the reply replaces the whole value; a cancelled
                ' InputBox leaves it empty.
                If Tipo = "T" Then
                    If InStr(Valor, "{OBS}") > 0 Then
                        Valor = Valor.Replace("{OBS}", "")
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                        ' For multiline objects the prompt explains that the | character marks a
                        ' line break.
                        If Multilinea Then
                            Valor = Valor _
                                & vbNewLine _
                                & vbNewLine _
                                & "(Introducir caracter vertical | para salto de línea)"
                        End If

                        Valor = InputBox(Valor, "StrInformes - Observaciones")
                        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    End If
                End If

                If var IsNot Nothing Then
                    ' Substitution runs after the observation prompt, so placeholders typed into
                    ' the reply are replaced too.
                    Valor = var.ReemplazaVariables(Valor, "d")
                End If
            End If

            ' Object key is section and object number joined by "~"; for example, section 3,
            ' object 12 gives "3~12".
            Dim k As String = CStr(Seccion) & "~" & dr("OBJETO").ToString
            Dim SolRimLin As Boolean = db.A_Integer(dr("SOLO_PRIMERA_LINEA")) <> 0
            Dim Prim_Linea_Pag As Boolean = db.A_Integer(dr("PRIMERA_LINEA_DE_LA_PAGINA")) <> 0
            Dim Y_MAX As Double = db.A_Double(dr("Y_MAX"))

            ' The report itself goes in as the first argument. The row's SECCION used for the
            ' lookup equals numeroSeccion because of the WHERE clause.
            ColSecciones("S" & Seccion).ColObjetos.Add(Me, numeroSeccion,
                                                       db.A_Integer(dr("OBJETO")),
                                                       Tipo, Valor,
                                                       dr("FORMATO").ToString,
                                                       dr("ESTILO").ToString,
                                                       dr("SQL").ToString,
                                                       db.A_Double(dr("LONG_CM")),
                                                       dr("ALINEACION").ToString,
                                                       db.A_Double(dr("X1")),
                                                       db.A_Double(dr("Y1")),
                                                       db.A_Double(dr("X2")),
                                                       db.A_Double(dr("Y2")),
                                                       db.A_Integer(dr("ORDEN")),
                                                       db.A_Integer(dr("GROSOR")),
                                                       db.A_Integer(dr("OMITIR_CERO")) <> 0,
                                                       db.A_Integer(dr("COLOR")),
                                                       db.A_Integer(dr("COLOR_NEG")),
                                                       db.A_Boolean(dr("DESP_SUBSECCION")),
                                                       dr("COND_IMPR").ToString,
                                                       db.A_Integer(dr("AJUSTAR")) <> 0,
                                                       dr("COPIA").ToString,
                                                       db.A_Integer(dr("MULTILINEA")) <> 0,
                                                       SolRimLin,
                                                       db.A_Integer(dr("SOLO_ULTIMA_LINEA")) <> 0,
                                                       dr("VARIABLE").ToString,
                                                       db.A_Double(dr("GIRO")),
                                                       db.A_Double(dr("INC_Y_PANTALLA")), Y_MAX,
                                                       db.A_Boolean(dr("NO_INCREMENTA_Y")), Prim_Linea_Pag, k)
        Next

        Return True
    End Function

End Class
