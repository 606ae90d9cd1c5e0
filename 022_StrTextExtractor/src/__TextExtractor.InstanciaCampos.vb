' Holds the shared state of a text extractor and turns template text into filled-in text. The
' constructors read configuration and build one __Conexion, and the Sesiones, Plantillas, Reglas,
' Campos and Documentos objects are each created from this instance on first read.
' ReemplazarCampos finds each {{field}} placeholder and passes it to EvaluarCampo_P. That method
' looks up the field's row in Campos, pulls text from a page region, from the whole document or
' from the row itself, and then trims it, applies a regex and an action, and falls back to
' alternative fields. _EvaluarCampo_T formats the result, and an instance cache can keep per-field
' values until Cache_Iniciar clears it.
Imports SW
Imports SW.UI.Msg
Imports System
Imports System.Data
Imports DevExpress.XtraGrid.Columns
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors
Imports DevExpress.Pdf

Imports NorsaNia
Imports DorraLor
Imports DorraLor.__Pluggin
Imports StrConfig
Imports StrExtensiones

Imports SL.Sistema.Archivo.Configuracion
Imports SL.Sistema.Archivo.Entorno
Imports SL.Datos
Imports SL.__DB

Imports StrTextExtractor.__Pluggin

Partial Public Class __TextExtractor


#Region "Sección Inicialización Instancia de la Clase"

    Private _cnx As __Conexion
    Private _Sesiones As __Sesiones
    Private _plantillas As __Plantillas
    Private _reglas As __Reglas
    Private _Campos As __Campos
    Private _Documentos As __Documentos
    ''' <summary>
    ''' Zero means no session has been created yet; see IdSesion.
    ''' </summary>
    Private _idSesion As Integer

    ''' <summary>
    ''' Raised by IdSesion whenever it has just asked for a new session, carrying the id it got.
    ''' </summary>
    Event IdSesionGenerado(idSesion As Integer)

#End Region

#Region "Sección Propiedades"
    ''' <summary>
    ''' Created on first read and reused afterwards; Documentos, Plantillas, Reglas and Campos
    ''' follow the same pattern.
    ''' </summary>
    Public ReadOnly Property Sesiones As __Sesiones
        Get
            If _Sesiones Is Nothing Then
                _Sesiones = New __Sesiones(Me)
            End If
            Return _Sesiones
        End Get
    End Property

    Public ReadOnly Property Documentos As __Documentos
        Get
            If _Documentos Is Nothing Then
                _Documentos = New __Documentos(Me)
            End If
            Return _Documentos
        End Get
    End Property

    Public ReadOnly Property Plantillas As __Plantillas
        Get
            If _plantillas Is Nothing Then
                _plantillas = New __Plantillas(Me)
            End If
            Return _plantillas
        End Get
    End Property

    ''' <summary>
    ''' Reading creates a session row the first time and raises IdSesionGenerado. If NuevaSesion
    ''' returns 0, _idSesion stays 0, so the next read tries again and raises the event again, this
    ''' time with 0. Assigning 0 makes the next read create a fresh session.
    ''' </summary>
    Public Property IdSesion As Integer
        Get
            If _idSesion = 0 Then
                _idSesion = Sesiones.NuevaSesion
                RaiseEvent IdSesionGenerado(_idSesion)
            End If

            Return _idSesion
        End Get
        Set(value As Integer)
            _idSesion = value
        End Set
    End Property


    Public ReadOnly Property Reglas() As __Reglas
        Get
            If _reglas Is Nothing Then
                _reglas = New __Reglas(Me)
            End If
            Return _reglas
        End Get
    End Property

    Public ReadOnly Property Campos() As __Campos
        Get
            If _Campos Is Nothing Then
                _Campos = New __Campos(Me)
            End If
            Return _Campos
        End Get
    End Property


#End Region

#Region "Sección Constructor"
    Private _cfg As StrConfig.__Config
    ''' <summary>
    ''' With no cfg_, LeerConfiguracion builds the configuration from read parameters; a given cfg_
    ''' is used as it is.
    ''' </summary>
    Public Sub New(Optional cfg_ As StrConfig.__Config = Nothing)
        _cfg = cfg_

        Call LeerConfiguracion()
    End Sub

    ''' <summary>
    ''' Returns False only when something throws, after showing the error. When the Cadena key is
    ''' empty no connection is built, so Cnx keeps its previous value, which is Nothing on first
    ''' construction, and Db then returns Nothing.
    ''' </summary>
    Private Function LeerConfiguracion() As Boolean
        Try
            If _cfg Is Nothing Then
                Dim entorno As String = LeerParametro("Entorno")
                Dim directorioIni As String = LeerParametro("ArchivoINI")
                Dim archivoSQL As String = LeerParametro("ArchivoSQL")
                _cfg = New StrConfig.__Config(My.Application.Info.AssemblyName, entorno, archivoSQL, directorioIni, Nothing)
            Else

            End If

            Dim tipo As String = _cfg.LeerClave("TipoConexion", "SQL", True)
            Dim cadena As String = _cfg.LeerClave("Cadena", "", True)
            '------------------------------------------------------------------------------------------------
            Dim nombreConexion As String = _cfg.LeerClave("NombreConexion", "", True)

            ' A blank or missing NombreConexion falls back to a fixed name.
            If String.IsNullOrWhiteSpace(nombreConexion) Then
                nombreConexion = "StrTextExtractor"
            End If

            '-----------------------------------------------------------------------------------------------
            If cadena <> "" Then
                Dim tipoCnx As TiposConexion = SL.__DB.__DimeTipoConexion(tipo)
                Call IniciarInstancia(tipoCnx, cadena, nombreConexion, ArchivoDiccionario)
            End If
            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the Diccionario key for the current application and environment, with a default path
    ''' under %APP%, and replaces %APP% with the application's folder; _cfg must already be set.
    ''' </summary>
    Public ReadOnly Property ArchivoDiccionario As String
        Get
            Dim ret As String = ""

            If ret = "" Then
                ret = _cfg.LeerClave(_cfg.App, _cfg.Env, "Diccionario", "%APP%\[Nombre Diccionario].XmlDiccionario", True)
                ret = ret.Replace("%APP%", My.Application.Info.DirectoryPath)
            End If

            Return ret
        End Get
    End Property

    ''' <summary>
    ''' A modal window has already been closed by the time it is returned; a modeless one is still
    ''' open.
    ''' </summary>
    Function WinPantallaTextExtractor(Optional modal As Boolean = False) As FMain
        Dim ret As New FMain(Me)

        If modal Then
            Call ret.ShowDialog()
        Else
            Call ret.Show()
        End If

        Return ret
    End Function

    ''' <summary>
    ''' The dialog receives _cfg. Answering Yes rereads the keys and, when Cadena is not empty,
    ''' replaces _cnx with a new connection; objects the lazy properties have already created are
    ''' not rebuilt.
    ''' </summary>
    Function WinPantallaConfiguracion() As Boolean
        Try
            Dim dlg As New frmConfig(_cfg)

            Call dlg.ShowDialog()
            Call dlg.Dispose()

            If MsgBox("¿Desea leer de nuevo la configuración?", vbYesNo) = vbYes Then
                Call LeerConfiguracion()
            End If

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Constructor del objeto
    ''' </summary>
    ''' <param name="tipoCnx"></param>
    ''' <param name="cadenaCnx"></param>
    ''' <param name="nombreCnx"></param>
    ''' <param name="archivoDiccionario"></param>
    Public Sub New(tipoCnx As TiposConexion, cadenaCnx As String, nombreCnx As String, Optional archivoDiccionario As String = "")
        Call IniciarInstancia(tipoCnx, cadenaCnx, nombreCnx, archivoDiccionario)
    End Sub

    ''' <summary>
    ''' Inicilización de variables internas del objeto y conexión con la base de datos
    ''' </summary>
    ''' <param name="tipoCnx"></param>
    ''' <param name="cadenaCnx"></param>
    ''' <param name="nombreCnx"></param>
    ''' <param name="archivoDiccionario"></param>
    ''' <returns></returns>
    Private Function IniciarInstancia(tipoCnx As TiposConexion, cadenaCnx As String, nombreCnx As String, Optional archivoDiccionario As String = "") As Boolean
        ' An empty archivoDiccionario means the database object is created without a dictionary.
        Dim dicc As __Diccionario

        If archivoDiccionario = "" Then
            dicc = Nothing
        Else
            dicc = New __Diccionario()
            Call dicc.Leer(archivoDiccionario)
        End If

        Dim db_ As New SW.__DB(tipoCnx, cadenaCnx, nombreCnx, dicc, "", "", 45, "")

        _cnx = New __Conexion(db_, Nothing, Nothing, Nothing, "", Nothing, "")
        Return True
    End Function


    Public ReadOnly Property Cnx As __Conexion
        Get
            Return _cnx
        End Get
    End Property


    Public ReadOnly Property [Db] As SW.__DB
        Get
            If _cnx Is Nothing Then Return Nothing
            Return _cnx.Db
        End Get
    End Property

    ''' <summary>
    ''' Both overloads share _ReemplazarCampos: this one reuses an open processor, while the path
    ''' overload makes each field open and close the file on its own.
    ''' </summary>
    Function ReemplazarCampos(plantilla As String, texto As String, pdfProc As SW.__PdfProcessor, paginaForzada As Integer) As String
        Return _ReemplazarCampos(plantilla, texto, pdfProc, "", paginaForzada)
    End Function

    Function ReemplazarCampos(plantilla As String, texto As String, archivo As String, paginaForzada As Integer) As String
        Return _ReemplazarCampos(plantilla, texto, Nothing, archivo, paginaForzada)
    End Function

    Private Function _ReemplazarCampos(plantilla As String, texto As String, pdfProc As SW.__PdfProcessor, archivo As String, paginaForzada As Integer) As String
        Do
            Dim c As String = texto.STR_TextoEntreTexto("{{", "}}", 0)

            If c = "" Then
                Exit Do
            End If

            ' The length test means a bare "VAR:" with nothing after it is evaluated as a field
            ' rather than kept.
            If c.Length > 4 AndAlso c.Substring(0, 4) = "VAR:" Then
                texto = texto.Replace("{{" & c & "}}", "<@VAR@>" & c & "</@VAR@>")
                Continue Do
            End If

            Dim cv As String = _EvaluarCampo_P(plantilla, c, pdfProc, archivo, paginaForzada, "")

            texto = texto.Replace("{{" & c & "}}", cv)
        Loop

        texto = texto.Replace("<@VAR@>", "{{")
        texto = texto.Replace("</@VAR@>", "}}")

        Return texto
    End Function

    ''' <summary>
    ''' Goes to the path overload when no processor was given, otherwise to the processor overload.
    ''' </summary>
    Private Function _EvaluarCampo_P(plantilla As String, campo As String, pdfProc As SW.__PdfProcessor, archivo As String, paginaForzada As Integer, Optional campoInicial As String = "") As String
        If pdfProc Is Nothing Then
            Return EvaluarCampo_P(plantilla, campo, archivo, paginaForzada, campoInicial)
        End If
        Return EvaluarCampo_P(plantilla, campo, pdfProc, paginaForzada, campoInicial)
    End Function

    ''' <summary>
    ''' Función para extraer el valor de un campo
    ''' </summary>
    ''' <param name="plantilla"></param>
    ''' <param name="campo"></param>
    ''' <param name="archivo"></param>
    ''' <returns></returns>
    Function EvaluarCampo_P(plantilla As String, campo As String, archivo As String, paginaForzada As Integer, Optional campoInicial As String = "") As String
        ' A missing file yields "". Otherwise a processor is opened for this one call and closed
        ' in Finally, also when evaluation throws.
        If Not IO.File.Exists(archivo) Then
            Return ""
        End If


        Dim pdfProc As New SW.__PdfProcessor(archivo)

        Try
            Return EvaluarCampo_P(plantilla, campo, pdfProc, paginaForzada, campoInicial)
        Catch ex As Exception
            Throw ex
        Finally
            pdfProc.Cerrar()
            pdfProc = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Función para extraer el valor de un campo
    ''' </summary>
    ''' <param name="plantilla"></param>
    ''' <param name="campo"></param>
    ''' <param name="pdfProc"></param>
    ''' <returns></returns>
    Function EvaluarCampo_P(plantilla As String, campo As String, pdfProc As SW.__PdfProcessor, paginaForzada As Integer, Optional campoInicial As String = "") As String
        ' A processor that is not yet loaded is loaded here; if loading fails, the field evaluates
        ' to "".
        If Not pdfProc.Conectado Then
            If pdfProc.CargarArchivo = False Then
                Return ""
            End If
        End If

        '-----------------------------------------------

        Dim fmt, nTexto As String

        ' The double separator is tested first, so a name written with "::" is not split at its
        ' first single colon. nTexto, the name looked up below, comes from VCad applied to fmt;
        ' without any colon the whole text is the name and no format applies.
        If InStr(campo, "::") > 0 Then
            fmt = campo
            nTexto = VCad(fmt, "::")
        ElseIf InStr(campo, ":") > 0 Then
            fmt = campo
            nTexto = VCad(fmt, ":")
        Else
            fmt = ""
            nTexto = campo
        End If

        ' campoInicial holds the fields already visited in an alternative chain, one per line.
        ' Reaching any of them again means the fallbacks loop. This throws inside the caller's
        ' Try, which shows the error and yields "".
        If (vbLf & campoInicial & vbLf).Contains(vbLf & nTexto & vbLf) Then
            Throw New Exception("La definición de campos alternativos entra en bucle. Plantilla: " & plantilla & " - Campo: " & nTexto)
        End If

        '------------------------------------------------------------------------------------------------
        Dim fr As DataRow = Campos.DataRow(plantilla & "," & nTexto)

        If fr Is Nothing Then
            Return ""
        End If

        Try
            Dim archivo As String = pdfProc.Archivo

            Dim texto As String = ""

            Dim accion As String = fr("Accion").ToString
            Dim multilinea As Boolean = Db.A_Boolean(fr("Multilinea"))
            Dim pagStr As String = fr("Pagina").ToString.Trim
            Dim cache As Boolean = Db.A_Boolean(fr("Cache"))
            Dim tipoCampoTipo As String = fr("Tipo").ToString

            ' The cache key is the full campo, format included, and the cache holds the text
            ' before formatting. A hit therefore skips extraction, regex, action and alternatives
            ' but is still formatted. Keys ignore the file, so a value read from one document is
            ' reused for others until Cache_Iniciar runs.
            If cache Then
                If Cache_LeerCampo(campo, texto) Then
                    Return _EvaluarCampo_T(texto, fmt, tipoCampoTipo)
                End If
            End If

            Dim option_ As New PdfTextExtractionOptions() With {.ClipToCropBox = False}
            Dim pagina As Integer

            ' Pagina may carry tokens for the current file: each alias is first folded into a
            ' single token, which is then replaced. For a file named F01.pdf, "{File}_{Ext}"
            ' becomes "F01_pdf", which is not numeric and is taken below as literal text.
            pagStr = pagStr.Replace("{FileName}", "{File}")
            pagStr = pagStr.Replace("{Archivo}", "{File}")
            pagStr = pagStr.Replace("{File}", IO.Path.GetFileNameWithoutExtension(archivo))

            pagStr = pagStr.Replace("{Extension}", "{Ext}")

            If InStr(pagStr, "{Ext}") > 0 Then
                Dim ext As String = IO.Path.GetExtension(archivo)

                ' Removes the leading dot that GetExtension returns.
                If ext <> "" AndAlso ext.Substring(0, 1) = "." Then
                    ext = ext.Substring(1)
                End If

                pagStr = pagStr.Replace("{Ext}", ext)
            End If

            pagStr = pagStr.Replace("{FileExt}", IO.Path.GetFileName(archivo))

            pagStr = pagStr.Replace("{Ruta}", "{Path}")
            pagStr = pagStr.Replace("{FullPath}", "{Path}")
            pagStr = pagStr.Replace("{Path}", archivo)

            pagStr = pagStr.Replace("{Carpeta}", "{Folder}")
            pagStr = pagStr.Replace("{Folder}", IO.Path.GetDirectoryName(archivo))

            ' A forced page is used only when the row names no page.
            If pagStr = "" AndAlso paginaForzada <> 0 Then
                pagStr = paginaForzada.ToString
            End If

            ' An empty Pagina reads the whole document. A number reads the rectangle from X1/Y1 to
            ' X2/Y2, in centimetres, on that page. Any other value, after token replacement,
            ' becomes the text itself.
            If pagStr = "" Then
                '-----------------------------------------------
                'Extraer el texto de todo el documento
                texto = pdfProc.ExtraerTexto(0, False)
                '-----------------------------------------------

            ElseIf IsNumeric(pagStr) Then
                pagina = pagStr.A_Integer
                Dim x1 As Double = Db.A_Double(fr("X1_cm"))
                Dim y1 As Double = Db.A_Double(fr("Y1_cm"))
                Dim x2 As Double = Db.A_Double(fr("X2_cm"))
                Dim y2 As Double = Db.A_Double(fr("Y2_cm"))

                texto = pdfProc.ExtraerTexto(pagina, x1, y1, x2, y2, False)
            Else
                texto = pagStr
            End If

            ' Single-line fields keep only the first non-blank line, trimmed. "\r\n  ABC \r\nEVDEBEX"
            ' gives "ABC".
            If Not multilinea Then
                If String.IsNullOrWhiteSpace(texto) Then
                    texto = ""
                Else
                    texto = texto.Trim
                    texto = texto.Replace(vbCrLf, vbLf)
                    Dim VV() As String = texto.Split(CChar(vbLf))
                    For Each linea As String In VV
                        linea = linea.Trim
                        If linea <> "" Then
                            texto = linea
                            Exit For
                        End If
                    Next
                End If
            End If


            ' An empty RegEx keeps the text; otherwise RegEx_Extraer runs case-insensitively.
            Dim re As String = fr("RegEx").ToString

            If re = "" Then
            Else
                texto = texto.RegEx_Extraer(re, RegexOptions.IgnoreCase)
            End If

            ' The action text may refer to the extracted value as {{campo}} or as {{nTexto}}, and
            ' the action's result replaces the value. The action is given the file path, not this
            ' processor.
            If Not String.IsNullOrWhiteSpace(accion) Then
                accion = accion.Replace("{{" & campo & "}}", texto)
                accion = accion.Replace("{{" & nTexto & "}}", texto)
                texto = Plantillas.EjecutarAccion(plantilla, accion, archivo, paginaForzada, Nothing)
            End If


            ' An empty result follows CampoAlternativo, adding this name to campoInicial for the
            ' loop check above. The alternative goes through the path overload, so the file is
            ' opened again. Its value comes back already formatted with its own format and is
            ' formatted again below with this field's format and type. Example: A is empty with
            ' alternative B, and B is empty with alternative A; the call for B gets "A", the call
            ' for A gets "A" & vbLf & "B" and throws.
            If texto = "" Then
                Dim campoAlternativo As String = fr("CampoAlternativo").ToString

                If campoAlternativo = "" Then
                    Return ""
                End If

                If campoInicial = "" Then
                    campoInicial = nTexto
                Else
                    campoInicial = campoInicial & vbLf & nTexto
                End If

                texto = EvaluarCampo_P(plantilla, campoAlternativo, archivo, paginaForzada, campoInicial)
            End If

            ' Stored even when empty, so a later hit returns "" without extracting again.
            If cache Then
                Cache_GuardarCampo(campo, texto)
            End If

            Return _EvaluarCampo_T(texto, fmt, tipoCampoTipo)

        Catch ex As Exception
            MostrarError(ex, "")
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' With no format, integer types get "0" and decimal types get "0.#####". The SQL formats TSQL,
    ''' NSQL, JUL, FSQL and FHSQL are matched case-sensitively and take precedence over the type;
    ''' their date forms return the literal NULL for text that is not a date. Otherwise the format
    ''' is applied by type, matched without regard to case: a DECIMAL value of 2.1234567 gives
    ''' "2.12346" with the default format, and an invalid date gives "". Other types return the text
    ''' unchanged.
    ''' </summary>
    Private Function _EvaluarCampo_T(texto As String, fmt As String, tipoCampo As String) As String
        If fmt = "" Then
            Select Case tipoCampo.ToUpper
                Case "ENTERO", "INT", "INTEGER"
                    fmt = "0"
                Case "DECIMAL", "NUMERO", "DOUBLE", "SINGLE"
                    fmt = "0.#####"
                Case Else
            End Select

        End If

        If fmt = "" Then
            Return texto
        End If


        Select Case fmt
            Case "TSQL"
                Return Db.SQL.PonComillas(texto)
            Case "NSQL"
                Return Db.SQL.A_Numero(texto.A_Double)
            Case "JUL"
                If IsDate(texto) Then
                    Return Fecha.DiaJuliano_s(CDate(texto))
                End If
                Return "NULL"
            Case "FSQL"
                If IsDate(texto) Then
                    Return Db.SQL.A_Fecha(CDate(texto), False)
                End If
                Return "NULL"
            Case "FHSQL"
                If IsDate(texto) Then
                    Return Db.SQL.A_Fecha(CDate(texto), True)
                End If
                Return "NULL"
            Case Else
        End Select

        Select Case tipoCampo.ToUpper
            Case "ENTERO", "INT", "INTEGER"
                Return texto.A_Integer.ToString(fmt)
            Case "DECIMAL", "NUMERO", "DOUBLE", "SINGLE"
                Return texto.A_Double.ToString(fmt)
            Case "FECHA", "FECHAHORA"
                If IsDate(texto) Then
                    Return Format(CDate(texto), fmt)
                End If
                Return ""
            Case "IMAGEN"
                Return texto
            Case Else
        End Select

        Return texto
    End Function

#End Region


#Region "Sección Cache"
    ''' <summary>
    ''' One cached entry: the full field text as requested and its unformatted value.
    ''' </summary>
    Public Structure structCache
        Dim campo As String
        Dim valor As String
    End Structure

    ''' <summary>
    ''' Nothing means the cache is empty; the array grows by one element per stored field.
    ''' </summary>
    Private _cache() As structCache

    ''' <summary>
    ''' Clears every cached value; call it before evaluating fields of another document when fields
    ''' use Cache.
    ''' </summary>
    Function Cache_Iniciar() As Boolean
        _cache = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Linear search that ignores case and skips blank keys; the first match wins, and valor is ""
    ''' on a miss.
    ''' </summary>
    Private Function Cache_LeerCampo(campo As String, ByRef valor As String) As Boolean
        valor = ""
        If _cache IsNot Nothing Then
            For Each tcache As structCache In _cache
                If Not String.IsNullOrWhiteSpace(tcache.campo) Then
                    If tcache.campo.ToUpper = campo.ToUpper Then
                        valor = tcache.valor
                        Return True
                    End If
                End If
            Next
        End If

        Return False
    End Function

    ''' <summary>
    ''' ReDim Preserve copies the array on each store, so the cost of storing grows with the number
    ''' of cached fields.
    ''' </summary>
    Private Function Cache_GuardarCampo(campo As String, valor As String) As Boolean
        Dim libre As Integer

        If _cache Is Nothing Then
            ReDim _cache(0)
            libre = 0
        Else
            libre = _cache.GetUpperBound(0) + 1
            ReDim Preserve _cache(libre)
        End If

        _cache(libre).campo = campo
        _cache(libre).valor = valor

        Return True
    End Function
#End Region

End Class
