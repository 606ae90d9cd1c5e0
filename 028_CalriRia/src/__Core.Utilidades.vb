' Gathers the shared helpers the application's screens call through the core object: a daily log
' writer, selection dialogs built from SQL or DataTables, modal OK/KO/Yes-No screens, SMTP mail
' sending and launchers for external programs. Every helper reads its settings, user identity and
' database connections from the owning core instance held in _core. Several members cache values
' in fields on first use (log folder, line limit, mailing password, the StrSincro path, the
' Basculas and Dashboards objects), so that later calls reuse them instead of re-reading
' configuration. Most methods catch their own exceptions, show them through Util and return False
' or an empty string, so callers must check the result rather than expect an exception.
Imports System.Data.SqlClient
Imports System.IO
Imports SW
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports SL

Partial Public Class __Core
    Partial Public Class __Utilidades
        ''' <summary>
        ''' Owning core instance; every member reads configuration parameters, the logged user and
        ''' the database objects from it.
        ''' </summary>
        Dim _core As __Core

        ''' <summary>
        ''' Launches StrTrazabilidad.exe from the application folder, putting the current user
        ''' before the caller's arguments: user ADM with parametros "X=1" gives "USUARIO:ADM X=1".
        ''' </summary>
        Public Function IniciarStrTrazabilidad(parametros As String) As Boolean
            Try
                Dim archivo As String = My.Application.Info.DirectoryPath & "\StrTrazabilidad.exe"
                SW.Sistema.EjecutarArchivo(archivo, "USUARIO:" & _core.Identificacion.Usuario.Codigo & " " & parametros, "", ProcessWindowStyle.Normal, "open", 0)
                ' True only means the launch call raised no exception; the value returned by
                ' EjecutarArchivo is not checked.
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Switches the form's DevExpress skin between the dark Office 2016 style and the default
        ''' DevExpress style.
        ''' </summary>
        Public Function ActivarModoOscuro(ByVal frm As XtraForm, ByVal activar As Boolean) As Boolean
            Try

                If activar Then
                    frm.LookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.Office2016Dark)
                Else
                    frm.LookAndFeel.SetSkinStyle(DevExpress.LookAndFeel.SkinStyle.DevExpress)
                End If
                Return True
            Catch ex As Exception
                ' Errors are swallowed without a message, so a False result is the only sign that
                ' the skin did not change.
                Return False
            End Try
        End Function

        Dim _Basculas As __Core.__Utilidades.__Basculas
        ''' <summary>
        ''' Created on first read and passed the core, so every caller shares one instance for the
        ''' life of this object.
        ''' </summary>
        Public ReadOnly Property Basculas As __Core.__Utilidades.__Basculas
            Get
                If _Basculas Is Nothing Then
                    _Basculas = New __Core.__Utilidades.__Basculas(_core)
                End If
                Return _Basculas
            End Get
        End Property

        Public ReadOnly Property Dashboards As ZalsaNia.__Dashboard
            Get
                ' Built lazily from the core's connection the first time it is read; later reads
                ' return the same object.
                If _Dashboards Is Nothing Then _Dashboards = New ZalsaNia.__Dashboard(_core.Conexion)
                Return _Dashboards
            End Get
        End Property


        ''' <summary>
        ''' Length limit passed with every log write; read from configuration only once, on the
        ''' first RegistrarLog call.
        ''' </summary>
        Private LogNChar As Integer
        ''' <summary>
        ''' Folder for log files, resolved on the first log write and reused afterwards.
        ''' </summary>
        Private _PathLogs As String
        ''' <summary>
        ''' Set after the first log write so that the limit lookup and the old-file purge run only
        ''' once per instance.
        ''' </summary>
        Private InicLOG As Boolean
        ''' <summary>
        ''' Sender address whose password is held in UltimoEmailPass; used by EnviarEmail to decide
        ''' whether the cached password applies.
        ''' </summary>
        Private UltimaPassEmail As String
        ''' <summary>
        ''' Password typed in for the UltimaPassEmail sender, kept so the user is not prompted again
        ''' on the next mail.
        ''' </summary>
        Private UltimoEmailPass As String
        ''' <summary>
        ''' Cached StrSincro executable path; empty means not yet resolved or not found.
        ''' </summary>
        Private RutaStrSincro As String

        ''' <summary>
        ''' Writes one timestamped line to the daily file for tipoLog and, when a list box is given,
        ''' adds it at the top of that list; mostrarKO marks the line with " *** " and also shows it
        ''' on a KO screen.
        ''' </summary>
        Public Function RegistrarLog(ByVal tipoLog As String, ByVal texto As String, Optional ByVal mostrarKO As Boolean = False, Optional ByVal listaLog As DevExpress.XtraEditors.ListBoxControl = Nothing) As Boolean
            Try
                If mostrarKO Then
                    texto = " *** " & texto
                End If
                texto = Format(Now, "G") & " - " & texto

                If Not listaLog Is Nothing Then
                    ' Caps the visible list: at 501 items the oldest (last) item is removed before
                    ' the new one is inserted at index 0, so the list never grows past 501.
                    If listaLog.Items.Count > 500 Then
                        Try
                            listaLog.Items.RemoveAt(listaLog.Items.Count - 1)
                        Catch ex As Exception
                            Util.DarMensaje(ex.ToString())
                        End Try
                    End If
                    listaLog.Items.Insert(0, texto)
                    listaLog.SelectedIndex = 0
                End If

                ' An uninitialised String field is Nothing, which VB compares equal to "", so the
                ' first call always resolves the folder: the Log subfolder if it exists, otherwise
                ' the application folder.
                If _PathLogs = "" Then
                    _PathLogs = My.Application.Info.DirectoryPath & "\Log"
                    If Directory.Exists(_PathLogs) Then
                    Else
                        _PathLogs = My.Application.Info.DirectoryPath
                    End If
                End If
                ' Only the day of the month is in the name, so Log_X_07.txt is reused on the 7th
                ' of each month; the 30-day purge below removes older copies before that happens.
                Dim archivo As String = _PathLogs & "\Log_" & tipoLog & "_" & Format(Now(), "dd") & ".txt"
                If Not InicLOG Then
                    ' The parameter is named after the tipoLog of the first call only (for example
                    ' "LogErroresNChar"); later calls with other types reuse that value.
                    LogNChar = StrExtensiones.Extensiones.A_Integer(_core.ParametroConfiguracion("Log" & tipoLog & "NChar"))
                    InicLOG = True
                    ' The pattern is matched with Like against full paths, so it selects any file
                    ' whose name starts with "Log_" and ends in ".txt" inside the folder.
                    BorrarArchivos(_PathLogs, "*\Log_*.txt", 30) 'Borramos los que tengan mas de 30 días
                End If
                SL.Sistema.Archivo.InsertarTexto(archivo, texto & vbNewLine, LogNChar, Nothing)
                If mostrarKO Then
                    ' Passes the text already carrying the timestamp and " *** " prefix to the KO
                    ' screen.
                    _core.Utilidades.W_Ko(texto)
                End If
                Return True
            Catch ex As Exception
                Util.DarMensaje(ex.ToString())
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Deletes the files in carpeta whose full path matches the Like pattern (empty means all)
        ''' and whose last write is at least diasAntiguedad days away from now (0 means any age),
        ''' and returns how many were deleted.
        ''' </summary>
        Function BorrarArchivos(ByVal carpeta As String, Optional ByVal plantilla As String = "", Optional ByVal diasAntiguedad As Integer = 0) As Integer
            Dim cont As Integer
            Dim contNoBorrados As Integer
            For Each archivo As String In My.Computer.FileSystem.GetFiles(carpeta)
                If plantilla = "" OrElse archivo Like plantilla Then
                    ' Math.Abs makes files dated in the future count as old too: a file dated 40
                    ' days ahead passes a 30-day limit.
                    If diasAntiguedad = 0 OrElse Math.Abs(DateDiff(DateInterval.Day, File.GetLastWriteTime(archivo), Now)) >= diasAntiguedad Then
                        ' A failed delete is not caught here, so the exception ends the loop and
                        ' reaches the caller.
                        File.Delete(archivo)
                        cont += 1
                    Else
                        contNoBorrados += 1
                    End If
                End If
            Next
            Return cont
        End Function

        ''' <summary>
        ''' Counts running processes that share this executable's name, this one included, so a
        ''' result above 1 means another copy is running; the ByRef argument comes back as the
        ''' executable name without extension.
        ''' </summary>
        Public Function DimeNumeroInstancias(Optional ByRef nombreInstancia As String = "") As Integer
            Try
                Dim ejecutable As String = System.Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName
                Dim ejecutableSinPath As String
                ' When a name is passed, the running executable must be that name with .EXE or
                ' .VSHOST.EXE (compared in upper case); any other name shows an error and End
                ' terminates the whole application at once.
                If nombreInstancia <> "" Then
                    Dim programaSinExt As String = UCase(SL.Datos.VCad(nombreInstancia, "."))
                    Select Case ejecutable.ToUpper()
                        Case programaSinExt & ".VSHOST.EXE", programaSinExt & ".EXE"
                        Case Else
                            Util.MostrarError(New Exception("Nombre de instancia incorrecto: -" & ejecutable & "-"), "")
                            End
                    End Select
                End If
                ejecutableSinPath = System.IO.Path.GetFileNameWithoutExtension(ejecutable)
                nombreInstancia = ejecutableSinPath
                Dim procesos As Process() = System.Diagnostics.Process.GetProcessesByName(ejecutableSinPath)
                Return procesos.Length
            Catch ex As Exception
                Util.MostrarError(ex, "")
                ' 999 on failure makes any "more than one instance" check treat the program as
                ' already running.
                Return 999
            End Try
        End Function

        ''' <summary>
        ''' Builds a parenthesised OR of LIKE tests, one per field in CamposFiltro, each wrapping
        ''' the filter text in the database's wildcard; with Poner_AND the result is prefixed by "
        ''' AND " so it can be appended to an existing WHERE.
        ''' </summary>
        Function DimeCondicionFiltro(ByVal CamposFiltro As String,
                                    ByVal Filtro As String,
                                    Optional ByVal Poner_AND As Boolean = False) As String
            Try
                Dim SQLAuxFiltro As String

                If CamposFiltro = "" Then Return ""

                ' Doubling single quotes keeps the text inside the SQL literal: O'Neil becomes
                ' O''Neil.
                Dim filtroSeguro As String = Replace(Filtro, "'", "''")
                SQLAuxFiltro = ""
                Dim PrimerCampo As Boolean = True
                Dim CampoUnico As String = CamposFiltro
                ' Each pass adds one LIKE test for the value VCad returns; fields "Codigo,Nombre"
                ' with filter "ab" give (Codigo LIKE '<w>ab<w>' OR Nombre LIKE '<w>ab<w>'), where
                ' <w> is the wildcard.
                While CampoUnico <> ""
                    Dim Campo As String = SL.Datos.VCad(CampoUnico, ",")
                    If PrimerCampo Then
                        SQLAuxFiltro = "("
                        PrimerCampo = False
                    Else
                        SQLAuxFiltro &= " OR "
                    End If
                    SQLAuxFiltro &= Campo & " LIKE '" & _core.dbE.SQL.comodin & filtroSeguro & _core.dbE.SQL.comodin & "'"
                End While
                ' PrimerCampo is still True only when no field was processed, in which case no
                ' opening bracket was written and none is closed.
                If Not PrimerCampo Then
                    SQLAuxFiltro &= ")"
                End If

                If SQLAuxFiltro.Trim <> "" Then
                    If Poner_AND Then SQLAuxFiltro = " AND " & SQLAuxFiltro
                End If

                Return SQLAuxFiltro
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Opens the database selection screen over Tablas, prefilled with the text in
        ''' CasillaTexto, and writes the chosen code back to CasillaTexto and the description to
        ''' LDescripcion.
        ''' </summary>
        Function Seleccionar(ByVal CasillaTexto As System.Windows.Forms.Control,
                            ByVal Campos As String,
                            ByVal Tablas As String,
                            ByVal CamposFiltro As String,
                            ByVal CondicionAdicional As String,
                            ByVal CamposOrden As String,
                            ByVal Titulo As String,
                            Optional ByVal MultiSeleccion As Boolean = False,
                            Optional ByVal LDescripcion As System.Windows.Forms.Label = Nothing,
                            Optional ByRef RespNombre As String = "") As String
            Try
                Dim SQLAuxCondicion As String
                Dim SQL As String
                Dim respuestaCodigo As String

                SQLAuxCondicion = ""

                SQL = "SELECT " & Campos & " FROM " & Tablas

                'Filtro
                If Not CasillaTexto Is Nothing Then
                    If CasillaTexto.Enabled Then
                        If CasillaTexto.Text <> "" Then
                            SQLAuxCondicion = DimeCondicionFiltro(CamposFiltro, CasillaTexto.Text)
                        End If
                    End If
                End If
                If CondicionAdicional <> "" Then
                    If SQLAuxCondicion <> "" Then SQLAuxCondicion &= " AND "
                    SQLAuxCondicion &= CondicionAdicional
                End If
                If SQLAuxCondicion <> "" Then
                    If SQLAuxCondicion.Length >= 4 AndAlso SQLAuxCondicion.ToUpper.Substring(0, 4).Trim = "AND " Then
                        SQLAuxCondicion = SQLAuxCondicion.Substring(4)
                    End If
                    SQL &= " WHERE " & SQLAuxCondicion
                End If
                If CamposOrden <> "" Then
                    SQL &= " ORDER BY " & CamposOrden
                End If
                Dim filtro As String = ""
                If Not CasillaTexto Is Nothing Then
                    If CasillaTexto.Enabled Then
                        If CasillaTexto.Text <> "" Then
                            filtro = CasillaTexto.Text
                        End If
                    End If
                End If
                ' The selection screen receives the mode as a number as well as a Boolean: 1 for
                ' multiple selection, 2 for single.
                Dim multiSel As Integer = 2
                If MultiSeleccion Then
                    multiSel = 1
                End If
                ' The screen gets the filter text and CondicionAdicional separately, with tab and
                ' line feed as the column and row separators of its answer.
                RespNombre = _core.dbE.WPantalla_Seleccion(Campos, Tablas, CondicionAdicional, "", CamposOrden, CamposFiltro, filtro, Titulo, MultiSeleccion, multiSel, vbTab, vbLf, 0, 0, 2000, False)
                If RespNombre <> "" Then
                    ' Multiple selection turns one line per row into a ";"-separated list and
                    ' clears RespNombre, since no single description applies; single selection
                    ' keeps RespNombre for the label and takes the code from VCad.
                    If MultiSeleccion Then
                        respuestaCodigo = RespNombre.Replace(vbLf, ";")
                        RespNombre = ""
                    Else
                        respuestaCodigo = SL.Datos.VCad(RespNombre, "")
                    End If
                    If Not CasillaTexto Is Nothing Then CasillaTexto.Text = respuestaCodigo
                    If Not LDescripcion Is Nothing Then LDescripcion.Text = RespNombre
                    Return respuestaCodigo
                Else
                    Return ""
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Shows the rows of a ready-made SQL statement in an FGrDatos list and returns the chosen
        ''' code(s), filling the text box and description control when given.
        ''' </summary>
        Function Seleccionar(ByVal CasillaTexto As System.Windows.Forms.Control, ByVal SSQL As String, ByVal Titulo As String,
                                    Optional ByVal MultiSeleccion As Boolean = False,
                                    Optional ByVal LDescripcion As System.Windows.Forms.Control = Nothing,
                                    Optional ByRef RespDescripcion As String = "") As String
            Try
                Dim frm As New FGrDatos
                Dim resp As String
                Dim dbLoc As SW.__DB

                dbLoc = _core.dbE

                frm.MostrarLista(dbLoc, SSQL, Titulo, False, False, True, True, MultiSeleccion, Nothing)
                resp = frm.Seleccion
                If resp <> "" Then
                    ' Commas become ";" so multiple codes come back with the same separator as the
                    ' other selection helpers.
                    resp = resp.Replace(",", ";")
                    If Not CasillaTexto Is Nothing Then CasillaTexto.Text = resp
                    RespDescripcion = frm.SeleccionNombre
                    If Not LDescripcion Is Nothing Then LDescripcion.Text = RespDescripcion
                    Return resp
                Else
                    Return ""
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Shows a grid selection for SSQL and joins column 0 of the returned rows with ";"; column
        ''' 1 of the first row becomes the description.
        ''' </summary>
        Public Function W_Seleccion(ByVal TipoListado As String, ByVal CodigoListado As String,
                                   ByVal CasillaTexto As System.Windows.Forms.Control, ByVal SSQL As String, ByVal TextoFindPanel As String, ByVal Titulo As String,
                                    ByVal MultiSeleccion As Boolean,
                                   Optional ByVal LDescripcion As System.Windows.Forms.Control = Nothing,
                                    Optional ByRef RespNombre As String = "") As String
            Try
                Dim Tabla As DataTable
                Dim lista As String
                Dim nombre As String

                Tabla = DorraLor.XtraGridManager.MostrarGrid_Seleccion(Titulo, _core.dbE, SSQL, TextoFindPanel, MultiSeleccion, TipoListado, CodigoListado, False, Nothing, Nothing)
                ' A Nothing table (no grid result) returns "" without touching the text box or
                ' label.
                If Tabla Is Nothing Then Return ""
                lista = ""
                nombre = ""
                ' With rows (A1, Alpha) and (B2, Beta) the result is "A1;B2", the label shows
                ' "(Varios)" and RespNombre is cleared; with only the first row it is "A1" and
                ' "Alpha".
                For Each dr As DataRow In Tabla.Rows
                    If lista = "" Then
                        nombre = dr(1).ToString
                        RespNombre = nombre
                    Else
                        lista &= ";"
                        nombre = "(Varios)"
                        RespNombre = ""
                    End If
                    lista &= dr(0).ToString
                Next
                If Not CasillaTexto Is Nothing Then CasillaTexto.Text = lista
                If Not LDescripcion Is Nothing Then LDescripcion.Text = nombre
                Return lista
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Shows a button-based selection over DT, sized with the PT_Coef_W, PT_Coef_H and
        ''' PT_Coef_F configuration coefficients; the chosen code goes to casillaTexto and its name
        ''' to respNombre.
        ''' </summary>
        Public Function W_SeleccionTactil(ByVal pregunta As String, ByVal DT As DataTable, Optional ByRef respNombre As String = "", Optional ByVal casillaTexto As System.Windows.Forms.Control = Nothing) As String
            Try
                Dim coefW As Double = StrExtensiones.Extensiones.A_Double(_core.ParametroConfiguracion("PT_Coef_W"))
                Dim coefH As Double = StrExtensiones.Extensiones.A_Double(_core.ParametroConfiguracion("PT_Coef_H"))
                Dim coefF As Double = StrExtensiones.Extensiones.A_Double(_core.ParametroConfiguracion("PT_Coef_F"))
                Dim frm As New DorraLor.FSeleccionBotones(pregunta, DT, coefW, coefH, coefF)
                ' Only OK returns a selection, and any error shows a message and returns "".
                If frm.ShowDialog = DialogResult.OK Then
                    Dim lista As String = frm.z_SeleccionCodigo
                    If Not casillaTexto Is Nothing Then casillaTexto.Text = lista
                    respNombre = frm.z_SeleccionNombre
                    Return lista
                Else
                    Return ""
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Marks a form as blocked by maximising it and painting its background red; the form is
        ''' changed in place.
        ''' </summary>
        Function W_Bloquear(ByRef Formulario As System.Windows.Forms.Form) As Boolean
            Try

                Formulario.WindowState = FormWindowState.Maximized
                Formulario.BackColor = Color.Red
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Shows the KO screen with no time value and with verIds set, used as the blocking
        ''' message.
        ''' </summary>
        Public Function W_Bloquear(Optional ByVal Info As String = "") As Boolean
            Try
                Return W_Ko(Info, 0, True)
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Shows the modal OK screen with the message and time value; Using disposes the form when
        ''' it closes.
        ''' </summary>
        Function W_Ok(Optional ByVal mensaje As String = "", Optional ByVal milisegundos As Integer = 0) As Boolean
            Try
                Using frm As New FrmOk(_core, mensaje, FrmOk.TiposPantallas.Ok, milisegundos, False)
                    frm.ShowDialog()
                End Using
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Shows the modal KO screen; verIds is passed straight through to the form.
        ''' </summary>
        Function W_Ko(Optional ByVal mensaje As String = "", Optional ByVal milisegundos As Integer = 0, Optional ByVal verIds As Boolean = False) As Boolean
            Try
                Using frm As New FrmOk(_core, mensaje, FrmOk.TiposPantallas.Ko, milisegundos, verIds)
                    frm.ShowDialog()
                End Using
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        'True -> Yes
        'False -> No
        Function W_Info(Optional ByVal mensaje As String = "", Optional ByVal milisegundos As Integer = 0) As Boolean
            ' Shows the Info screen; only a Yes result returns True, any other closing returns
            ' False.
            Try
                Using frm As New FrmOk(_core, mensaje, FrmOk.TiposPantallas.Info, milisegundos, False)
                    If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        'True -> Yes
        'False -> No
        Function W_SiNo(Optional ByVal mensaje As String = "", Optional ByVal milisegundos As Integer = 0) As Boolean
            ' Asks a yes/no question on the modal screen; anything but Yes, including a closed
            ' window, counts as No.
            Try
                Using frm As New FrmOk(_core, mensaje, FrmOk.TiposPantallas.SiNo, milisegundos, False)
                    If frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                        Return True
                    Else
                        Return False
                    End If
                End Using
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Adds a line to a message list form, optionally prefixed by the general date-time; with
        ''' no form the text goes to a message box and True is returned.
        ''' </summary>
        Function IncrementaLog(ByVal fLog As SW.FListaMensajes, ByVal texto As String, Optional ByVal ponerHora As Boolean = False) As Boolean
            Try
                If fLog Is Nothing Then
                    MsgBox(texto)
                    Return True
                End If
                If ponerHora Then
                    texto = Format(Now, "G") & ": " & texto
                End If
                ' The result is whatever NuevaLinea reports; exceptions give False without showing
                ' anything.
                Return fLog.NuevaLinea(texto)
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Shows the About form modally for this core.
        ''' </summary>
        Function W_AcercaDe() As Boolean
            Try
                Dim frm As New frmAcercaDe(_core)
                frm.ShowDialog()
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Shared version for callers that hold a core but no utilities instance.
        ''' </summary>
        Public Shared Function __W_AcercaDe(core As __Core) As Boolean
            Try
                Dim frm As New frmAcercaDe(core)
                frm.ShowDialog()
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Instance wrapper over the shared launcher so both kinds of caller share one code path.
        ''' </summary>
        Function W_www_Explorar(ByVal pagina As String) As Boolean
            Return __W_www_Explorar(pagina)
        End Function

        ''' <summary>
        ''' Opens the page through the shell "open" verb; an empty page falls back to a fixed
        ''' default address.
        ''' </summary>
        Public Shared Function __W_www_Explorar(ByVal pagina As String) As Boolean
            Try
                If pagina = "" Then pagina = "http://www.google.es"
                Return SW.Sistema.EjecutarArchivo(pagina, "", "", ProcessWindowStyle.Normal, "open", 0)
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Envía un EMail (SMTP)
        ''' </summary>
        ''' <param name="para">Dirección a la que enviarlo</param>
        ''' <param name="asunto">Asunto del EMail</param>
        ''' <param name="cuerpo">Cuerpo del Email</param>
        ''' <param name="cc">Destinatarios de Copia</param>
        ''' <param name="cco">Destinatarios de Copia Oculta</param>
        ''' <param name="archivosAdjuntos">Rutas de archivos adjuntos (separados por ;)</param>
        Public Function EnviarEmail(ByVal para As String, ByVal asunto As String, ByVal cuerpo As String,
                                   Optional ByVal cc As String = "",
                                   Optional ByVal cco As String = "",
                                   Optional ByVal archivosAdjuntos As String = "",
                                   Optional ByVal usarCuentaComun As Boolean = False) As Boolean
            ' SMTP settings start empty; they are filled from the user's row or, failing that,
            ' from configuration.
            Dim smtpDe As String = ""
            Dim smtpServidor As String = ""
            Dim smtpPuerto As Integer = 0
            Dim smtpUsuario As String = ""
            Dim smtpAnonimo As Boolean = False
            Dim smtpPassword As String = ""
            Dim smtpSSL As Boolean = False
            ' With usarCuentaComun, or with no logged user, the per-user lookup is skipped and the
            ' configuration account below is used.
            If usarCuentaComun Then
            Else
                Dim usuario As String = _core.Identificacion.Usuario.Codigo
                If usuario <> "" Then
                    Dim dr As DataRow = _core.dbComunes.DimeDataRow("SELECT EMail,EMailSmtpServidor,EMailSmtpPuerto,EMailSmtpSSL,EMailSmtpUsuario,EMailSmtpPassword FROM S_Usuarios WHERE Usuario=" & _core.dbE.SQL.PonComillas(usuario))
                    If dr IsNot Nothing Then
                        smtpDe = dr(0).ToString
                        smtpServidor = dr(1).ToString
                        smtpPuerto = StrExtensiones.Extensiones.A_Integer_O(dr(2))
                        smtpSSL = StrExtensiones.Extensiones.A_Boolean_O(dr(3))
                        smtpUsuario = dr(4).ToString
                        smtpPassword = dr(5).ToString
                    End If
                End If
            End If
            ' An empty sender (no row or an empty EMail column) overwrites every setting with the
            ' Mail_* configuration parameters; a missing server or sender throws, and with no Try
            ' here that exception reaches the caller.
            If smtpDe = "" Then
                smtpServidor = _core.ParametroConfiguracion("Mail_SmtpServidor")
                If smtpServidor = "" Then Throw New Exception("No se ha indicado el parámetro: Mail_SmtpServidor")
                smtpPuerto = StrExtensiones.Extensiones.A_Integer(_core.ParametroConfiguracion("Mail_SmtpPuerto"))
                ' Anonymous sending can only be switched on by configuration; the per-user path
                ' always leaves it False.
                smtpAnonimo = StrExtensiones.Extensiones.A_Boolean(_core.ParametroConfiguracion("Mail_SmtpAnonimo"))
                smtpUsuario = _core.ParametroConfiguracion("Mail_SmtpUsuario")
                smtpPassword = _core.ParametroConfiguracion("Mail_SmtpPassword")
                smtpSSL = StrExtensiones.Extensiones.A_Boolean(_core.ParametroConfiguracion("Mail_SmtpSSL"))
                smtpDe = _core.ParametroConfiguracion("Mail_De")
                If smtpDe = "" Then Throw New Exception("No se ha indicado el parámetro: Mail_De")
            End If
            ' A stored password is used as is; an empty one reuses the cached password only when
            ' it was typed for the same sender, otherwise the cache is cleared.
            If smtpPassword = "" Then
                If UltimaPassEmail = smtpDe Then
                    smtpPassword = UltimoEmailPass
                Else
                    UltimoEmailPass = ""
                End If
            End If
            ' Still empty: the user is prompted, the answer is cached with its sender, and
            ' cancelling the prompt returns False without sending.
            If smtpPassword = "" Then
                If Util.StrInputBox("Password" & vbNewLine & smtpDe, smtpPassword, False, False, "", False, False, False, True) Then
                    UltimoEmailPass = smtpPassword
                    UltimaPassEmail = smtpDe
                Else
                    Return False
                End If
            End If

            Dim correo As New SL.__Email(smtpServidor, smtpDe, smtpPuerto, smtpAnonimo, smtpUsuario, smtpPassword, smtpSSL)
            Dim register As Boolean
            register = correo.Enviar(para, asunto, cuerpo, cc, cco, archivosAdjuntos, False, Nothing, False)
            If register Then
                Return True
            Else
                ' A failed send clears the cached password and sender, so the next mail prompts
                ' again instead of reusing a possibly wrong password.
                UltimoEmailPass = ""
                UltimaPassEmail = ""
                Return False
            End If
        End Function


        ''' <summary>
        ''' Opens a new mail for the recipient by running the ComandoNuevoEmail command, or a cmd
        ''' "start mailto:" default, with the recipient appended.
        ''' </summary>
        Public Function W_PantallaNuevoEMail(ByRef Destinatario As String) As Boolean
            Try

                Dim Comando As String = _core.ParametroConfiguracion("ComandoNuevoEmail")
                If Comando = "" Then
                    Comando = "cmd /C ""start mailto:"""
                End If
                Dim destinoSeguro As String = If(Destinatario, "")
                ' Removes the characters &, |, <, >, ^, quote and % from the recipient before it
                ' is joined to the command line: "ventas&x" becomes "ventasx".
                For Each caracter As Char In "&|<>^""%"
                    destinoSeguro = destinoSeguro.Replace(caracter, "")
                Next
                Shell(Comando & destinoSeguro)
                Return True
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Resolves the StrSincro executable once: the StrSincroRuta parameter, else
        ''' StrSincroExe.Exe in the startup folder.
        ''' </summary>
        Public Function DimeRutaStrSincro() As String
            Try
                If RutaStrSincro = "" Then
                    RutaStrSincro = _core.ParametroConfiguracion("StrSincroRuta")
                    If RutaStrSincro = "" Then
                        RutaStrSincro = Application.StartupPath & "\StrSincroExe.Exe"
                    End If
                    ' A missing file resets the cache to "", so each later call tries again and
                    ' callers must treat "" as not available.
                    If Not File.Exists(RutaStrSincro) Then
                        RutaStrSincro = ""
                    End If
                End If
                Return RutaStrSincro
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return ""
            End Try
        End Function


        ''' <summary>
        ''' Passes the RutaAsistenciaRemota parameter, possibly empty, to the shared launcher.
        ''' </summary>
        Public Function W_AsistenciaRemota() As Boolean
            Dim p As String = _core.ParametroConfiguracion("RutaAsistenciaRemota")
            Return __W_AsistenciaRemota(p)
        End Function

        ''' <summary>
        ''' Starts the remote assistance executable at the given path, defaulting to the copy in the
        ''' application folder; a missing file shows a message box naming the path and returns
        ''' False.
        ''' </summary>
        Public Shared Function __W_AsistenciaRemota(Optional rutaAnydesk As String = "") As Boolean
            Try
                If rutaAnydesk = "" Then
                    rutaAnydesk = My.Application.Info.DirectoryPath & "\Anydesk.exe"
                End If
                If System.IO.File.Exists(rutaAnydesk) Then
                    Shell(rutaAnydesk)
                    Return True
                Else
                    MsgBox("No se encuentra el archivo " & rutaAnydesk)
                    Return False
                End If
            Catch ex As Exception
                Util.MostrarError(ex, "")
                Return False
            End Try
        End Function


    End Class
End Class
