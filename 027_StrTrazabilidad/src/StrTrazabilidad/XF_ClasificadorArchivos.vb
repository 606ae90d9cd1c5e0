' Watches a chosen folder for files matching a filter and passes each line of every new or changed
' file to the weighing form's save routine. Iniciar moves any leftover files into a bak subfolder,
' asks for Individual or Resumen mode, and starts a FileSystemWatcher whose events call OnChanged.
' OnChanged moves each file into Bak under a timestamped name and decides from the mode and the
' first letter of the file name whether to process it. If it does, it sends each non-blank line to
' NuevoLog with a "-> " prefix. NuevoLog switches to the UI thread, logs the line and hands it to
' ProcesarLinea, which fills the weighing form and calls PulsarGrabar; the OK and KO counts end up
' in the file's final name.
Imports System.IO

Namespace StrTrazabilidad
Friend Class XF_ClasificadorArchivos

    ''' <summary>
    ''' Weighing form that receives the parsed values; ProcesarLinea writes its controls and calls
    ''' its save routine.
    ''' </summary>
    Private _formPesaje As FOpPesaje
    ''' <summary>
    ''' Created in Iniciar and disposed in Detener; Nothing while the process is stopped.
    ''' </summary>
    Private _fsw As System.IO.FileSystemWatcher
    ''' <summary>
    ''' Set on the first activation so that Iniciar runs automatically only once per form instance.
    ''' </summary>
    Private _formActivado As Boolean
    ''' <summary>
    ''' Mode chosen in Iniciar, either "Individual" or "Resumen"; OnChanged uses it to decide which
    ''' file names to process.
    ''' </summary>
    Private _Tipo As String

    Delegate Sub AddItemCallBack(ByVal item As String)

    Sub New(formPesaje_ As FOpPesaje)
        ' Llamada requerida por el diseñador.
        InitializeComponent()
        _formPesaje = formPesaje_
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click

        PulsarCerrar()

    End Sub

    ''' <summary>
    ''' Pulsación al botón cerrar
    ''' </summary>
    ''' <returns></returns>
    Private Function PulsarCerrar() As Boolean
        Try

            ' Setting DialogResult to OK before Close lets a caller of ShowDialog see a normal
            ' close.
            DialogResult = DialogResult.OK
            Me.Close()

            Return True

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            ' Nothing converts to False in a Boolean function, so a failure reports False.
            Return Nothing
        End Try
    End Function


    Private Function Iniciar() As Boolean
        Try
            Dim filtro As String = TFiltro.Text
            ' An empty filter stops the start before any file is moved or the watcher is created.
            If filtro = "" Then
                MsgBox("No se ha indicado el filtro.")
                Return Nothing
            End If


            Dim ruta As String = TRutaArchivos.Text
            If ruta <> "" Then

                If Directory.Exists(ruta) Then

                    If Directory.Exists(TRutaArchivos.Text) Then
                        Dim files() As String = Directory.GetFiles(TRutaArchivos.Text)
                        Dim cont As Integer
                        If Not files Is Nothing Then
                            For Each f In files
                                If f <> "" Then
                                    cont += 1
                                    ' Each file already in the folder is moved to bak as X_ plus
                                    ' the yyyyMMdd date plus its original name, so only files
                                    ' arriving after the start are handled; if bak is missing or a
                                    ' target exists, the move throws and the catch shows the error
                                    ' without starting the watcher.
                                    File.Move(f, TRutaArchivos.Text & "\bak\X_" & Format(Now, "yyyyMMdd") & Path.GetFileName(f))
                                End If
                            Next
                            If cont > 0 Then
                                MsgBox("Se han eliminado " & cont & " archivos que había en la carpeta...." & vbCrLf & "Pulse aceptar para comenzar el proceso", vbExclamation)
                            End If
                        End If
                    End If

                    Dim tipo As String
                    Do
                        tipo = InputBox("Individual (I) / Resumen (R)", Title:="").ToUpper
                        If tipo = "I" Then
                            _Tipo = "Individual"
                            Exit Do
                        ElseIf tipo = "R" Then
                            _Tipo = "Resumen"
                            Exit Do
                        End If
                    Loop
                    LTipo.Text = _Tipo


                    _fsw = New System.IO.FileSystemWatcher(ruta, filtro)
                    _fsw.NotifyFilter = IO.NotifyFilters.FileName Or
                                        IO.NotifyFilters.DirectoryName Or
                                        IO.NotifyFilters.LastWrite Or
                                        IO.NotifyFilters.LastAccess
                    ' Both Created and Changed go to OnChanged, so one write can raise several
                    ' events; the first one moves the file away, and later ones fail the
                    ' File.Exists check.
                    AddHandler _fsw.Changed, AddressOf OnChanged
                    AddHandler _fsw.Created, AddressOf OnChanged
                    _fsw.EnableRaisingEvents = True

                    ' Hides Iniciar, Cerrar and the control box while the watcher runs, so the
                    ' form can only be left after Detener.
                    VerControles(True)

                    NuevoLog("Proceso iniciado")

                    Return True
                Else
                    MsgBox("No hay acceso a la carpeta:  " & ruta)
                End If
            Else
                MsgBox("No se ha indicado la carpeta")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Runs on a watcher thread, not the UI thread, for each created or changed file matching the
    ''' filter.
    ''' </summary>
    Private Sub OnChanged(source As Object, e As FileSystemEventArgs)
        Try
            Dim nombreArchivoOrigen As String = e.FullPath
            If System.IO.File.Exists(nombreArchivoOrigen) Then

                Dim nombreArchivo As String = System.IO.Path.GetFileName(nombreArchivoOrigen)

                'Te lo copio para tener una copia de seguridad
                Dim nombreArchivoDestino As String = System.IO.Path.GetDirectoryName(nombreArchivoOrigen) & "\Bak\" & Format(Now, "yyyyMMddHHmmss") & "_" & nombreArchivo
                ' The destination name has a per-second timestamp, so two files with the same name
                ' arriving within one second share it, and the later one replaces the earlier
                ' backup.
                If System.IO.File.Exists(nombreArchivoDestino) Then System.IO.File.Delete(nombreArchivoDestino)
                ' The file is processed from its Bak copy, which leaves the watched folder empty.
                System.IO.File.Move(nombreArchivoOrigen, nombreArchivoDestino)

                Dim salirSinProcesar As Boolean

                ' In Resumen mode only names beginning with R are processed; in any other mode
                ' names beginning with R or X are skipped. For example, RDATA.txt is processed in
                ' Resumen and skipped in Individual, while A1.txt is skipped in Resumen and
                ' processed in Individual.
                Select Case _Tipo
                    Case "Resumen"
                        If nombreArchivo.Substring(0, 1).ToUpper = "R" Then
                            salirSinProcesar = False
                        Else
                            salirSinProcesar = True
                        End If
                    Case Else
                        If nombreArchivo.Substring(0, 1).ToUpper = "R" OrElse
                       nombreArchivo.Substring(0, 1).ToUpper = "X" Then
                            salirSinProcesar = True
                        End If
                End Select


                If Not salirSinProcesar Then

                    Dim path As String = nombreArchivoDestino
                    Dim texto As String = System.IO.File.ReadAllText(path)
                    ' CRLF is turned into LF before splitting, so files with either line ending
                    ' give the same lines.
                    texto = texto.Replace(vbCrLf, vbLf)

                    Dim lineas() As String
                    lineas = texto.Split(vbLf)


                    Dim contOK As Integer
                    Dim contKO As Integer
                    For Each l In lineas
                        If l.Trim <> "" Then
                            ' The "-> " prefix is what makes NuevoLog pass the line to
                            ' ProcesarLinea, and its result counts the line as OK or KO.
                            Dim ok As Boolean = NuevoLog("-> " & l)

                            If ok Then
                                contOK += 1
                            Else
                                contKO += 1
                            End If
                        End If
                    Next


                    ' With 5 good lines and 2 failed ones, name.txt becomes name.txt.5.OK.2.KO;
                    ' with no failures, only .5.OK is added.
                    nombreArchivoDestino = nombreArchivoDestino & "." & contOK & ".OK"
                    If contKO > 0 Then nombreArchivoDestino = nombreArchivoDestino & "." & contKO & ".KO"
                    System.IO.File.Move(path, nombreArchivoDestino)

                End If

                ' The original path is logged for every file that still existed, whether it was
                ' processed or skipped.
                NuevoLog(nombreArchivoOrigen)

            End If
        Catch ex As Exception
            ' Errors are written to the log list instead of being raised from the watcher thread.
            NuevoLog(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Events are switched off before Dispose so that no new OnChanged calls start; it is reached
    ''' only through BDetener or F3 while BDetener is visible, that is, after Iniciar succeeded.
    ''' </summary>
    Private Function Detener() As Boolean
        Try

            LTipo.Text = ""
            _fsw.EnableRaisingEvents = False
            _fsw.Dispose()
            _fsw = Nothing
            VerControles(False)
            NuevoLog("Proceso detenido")

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' True gives the running layout and False the stopped one; Iniciar and Detener call it after
    ''' the watcher state changes.
    ''' </summary>
    Private Function VerControles(iniciarControles As Boolean) As Boolean
        Try
            BIniciar.Visible = Not iniciarControles
            BDetener.Visible = iniciarControles
            BCerrar.Visible = Not iniciarControles
            Me.ControlBox = Not iniciarControles

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try

    End Function

    Private Sub XF_ClasificadorArchivos_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try


            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TRutaArchivos)

            ' Path and filter start from the ClasifArchivosRuta and ClasifArchivosFiltro
            ' configuration values and can be edited before starting.
            TRutaArchivos.Text = ModGlobal._ST.Core.ParametroConfiguracion("ClasifArchivosRuta")
            TFiltro.Text = ModGlobal._ST.Core.ParametroConfiguracion("ClasifArchivosFiltro")

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Called from the watcher thread, it re-runs itself on the UI thread through Invoke and
    ''' returns that call's result, so the list and the weighing form are only touched on the UI
    ''' thread. Text without the "-&gt; " prefix is only logged and returns True; an exception shows
    ''' a message and returns False.
    ''' </summary>
    Private Function NuevoLog(texto As String) As Boolean
        Try
            Dim lineaLog As String = Format(Now, "dd/MM/yyyy HH:mm:ss") & " - " & texto
            If ListaLog.InvokeRequired Then
                Dim x As New Func(Of String, Boolean)(AddressOf NuevoLog)
                Return CBool(Me.Invoke(x, New Object() {(texto)}))
            Else
                ListaLog.Items.Insert(0, lineaLog)

                ' A bare "-> " is not processed, and the full text, prefix included, goes to
                ' ProcesarLinea, so field 0 also starts with "-> ".
                If texto.Length > 3 AndAlso texto.Substring(0, 3) = "-> " Then
                    If ProcesarLinea(texto) Then
                        Return True
                    Else
                        Return False
                    End If
                End If


            End If


            Return True

        Catch ex As Exception
            SW.Util.DarMensaje(ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' Needs at least nine semicolon-separated fields; shorter or empty lines fall through and
    ''' return False. A line such as "-&gt; a;b;c;d;e;f;g;h;12" fills the form and returns the
    ''' result of PulsarGrabar.
    ''' </summary>
    Private Function ProcesarLinea(linea As String) As Boolean
        Try
            If linea <> "" Then
                Dim lineaTratada As String() = linea.Split(";")
                If Not lineaTratada.GetUpperBound(0) < 8 Then

                    Dim Campo0 As String = lineaTratada(0)
                    Dim NombreCliente As String = lineaTratada(1)
                    Dim NumeroPolyBR As String = lineaTratada(2)
                    Dim FechaProduccion As String = lineaTratada(3)
                    Dim Campo4 As String = lineaTratada(4)
                    Dim ClasificacionBrazo As String = lineaTratada(5)

                    Dim ClasifBrazo As String
                    ' The raw value of field 5 is looked up as the parameter ClasifBrazo_ plus
                    ' that value; an empty result falls back to the raw value.
                    ClasifBrazo = ModGlobal._ST.Core.ParametroConfiguracion("ClasifBrazo_" & ClasificacionBrazo)
                    If ClasifBrazo = "" Then
                        ClasifBrazo = ClasificacionBrazo
                    End If

                    Dim Campo6 As String = lineaTratada(6)
                    Dim Campo7 As String = lineaTratada(7)
                    Dim BrutoVisor As String = lineaTratada(8)

                    If ClasifBrazo <> "" Then
                        ' If setting Text fails, the value is added to the combo items and set
                        ' again; a second failure is ignored.
                        Try
                            _formPesaje.CoClasificacion.Visible = True
                            _formPesaje.CoClasificacion.Text = ClasifBrazo
                        Catch ex As Exception
                            Try
                                _formPesaje.CoClasificacion.Items.Add(ClasifBrazo)
                                _formPesaje.CoClasificacion.Text = ClasifBrazo
                            Catch exinner As Exception

                            End Try
                        End Try
                    End If

                    ' For this one company code, the second lot is the first lot plus the
                    ' classification; otherwise field 2 replaces it only when it is not empty.
                    If ModGlobal._ST.Core.Sistema.Empresa.Codigo = "JAB" Then
                        _formPesaje.TLote2.Text = _formPesaje.TLote.Text & ClasifBrazo
                    Else
                        If NumeroPolyBR <> "" Then
                            _formPesaje.TLote2.Text = NumeroPolyBR
                        End If
                    End If

                    _formPesaje.Visor.Logistica.PesoBrutoVisor = StrExtensiones.Extensiones.A_Decimal(BrutoVisor)

                    If NombreCliente <> "" Then
                        _formPesaje.LCliente.Text = NombreCliente
                    End If

                    ' The date is copied only when IsDate accepts it; otherwise the form keeps its
                    ' previous production date.
                    If IsDate(FechaProduccion) Then
                        _formPesaje.FechaProduccion = FechaProduccion
                        _formPesaje.LFecha.Text = FechaProduccion
                    End If

                    ' The line counts as OK only when the weighing form's save returns True.
                    If _formPesaje.PulsarGrabar(True) Then
                        Return True
                    Else
                        Return False
                    End If

                End If
            End If

        Catch ex As Exception
            ' These messages have no "-> " prefix, so NuevoLog only logs them and does not process
            ' them again.
            NuevoLog("** Error procesando:" & linea)
            NuevoLog("** " & ex.ToString)
            Return False
        End Try
    End Function

    Private Sub BBorrarLog_Click(sender As Object, e As EventArgs) Handles BBorrarLog.Click
        Try

            If MsgBox("¿Desea borrar la lista?",
                      vbYesNo) <> vbYes Then Exit Sub

            ListaLog.Items.Clear()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try


    End Sub

    Private Sub XF_ClasificadorArchivos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            ' F3 starts or stops depending on which button is visible, and F11 closes only when
            ' stopped, matching the button layout.
            Select Case e.KeyCode
                Case Keys.F3
                    If BIniciar.Visible Then
                        Iniciar()
                    ElseIf BDetener.Visible Then
                        Detener()
                    End If
                Case Keys.F11
                    If BCerrar.Visible Then
                        PulsarCerrar()
                    End If

            End Select


        Catch ex As Exception

        End Try
    End Sub

    Private Sub BDetener_Click(sender As Object, e As EventArgs) Handles BDetener.Click

        Detener()

    End Sub

    Private Sub BIniciar_Click(sender As Object, e As EventArgs) Handles BIniciar.Click

        Iniciar()

    End Sub

    Private Sub BCopiarLog_Click(sender As Object, e As EventArgs) Handles BCopiarLog.Click

        Dim ret As Int32 = SW.Form.Control.List.CopiaListado(ListaLog)
        ' Any non-zero value from CopiaListado converts to True and is reported as success.
        If ret Then SW.Util.DarMensaje("Ok")

    End Sub

    Private Sub BRutaArchivos_Click(sender As Object, e As EventArgs) Handles BRutaArchivos.Click
        Try
            Dim folder As New FolderBrowserDialog()
            folder.SelectedPath = TRutaArchivos.Text
            If folder.ShowDialog() = DialogResult.OK Then
                TRutaArchivos.Text = folder.SelectedPath
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub XF_ClasificadorArchivos_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        Try
            ' The first activation starts the process with the loaded path and filter; if that
            ' start fails, later activations do not retry it.
            If _formActivado = False Then
                _formActivado = True
                Iniciar()

            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
