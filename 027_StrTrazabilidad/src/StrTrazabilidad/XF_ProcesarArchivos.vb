' Runs the session's file-processing routines from a form, with a start/stop toggle and a running
' log list that shows the newest entries first. iniciar starts the routines and subscribes Log_ to
' each routine's Log event. detener stops them and restores the idle state. For each event about a
' file, Log_ fills the routine's configured action with the file's {{variables}}, then runs it as
' a message, an SQL statement or a location change. It then leaves, deletes or moves the file
' according to the routine's success path. The same method trims the list to the configured
' maximum.
Imports CalriRia
Imports StrExtensiones
Imports SW
Imports SL

Namespace StrTrazabilidad
Public Class XF_ProcesarArchivos
    Dim _iniciado As Boolean
    Dim _colorFondo As Color
    ''' <summary>
    ''' Row cap for the log list, where 0 means unlimited. Log_ checks it after each entry, and the
    ''' row-count button edits it.
    ''' </summary>
    Dim _numeroMaximoFilas As Integer = 1000

#Region "Inicio"
    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try
            Me.Close()
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try
    End Sub

    Private Sub XF_ProcesarArchivos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Lets worker threads touch controls without raising an exception. Log_ still reposts
            ' itself to the UI thread.
            Control.CheckForIllegalCrossThreadCalls = False
            _colorFondo = Me.BackColor

            BBI_NMaxFilas.Caption = "Nº máximo filas:" + _numeroMaximoFilas.ToString
        Catch x As Exception

        End Try
    End Sub
#End Region

#Region "Log"
    ''' <summary>
    ''' Receives entries from the routines' Log events, possibly on other threads. An empty archivo
    ''' only adds the text, with no action or file handling.
    ''' </summary>
    Private Sub Log_(proceso As String, archivo As String, texto As String)
        If Me.InvokeRequired Then
            ' Queues the same call on the UI thread and returns at once, so the calling routine
            ' isn't blocked.
            Me.BeginInvoke(New Action(Of String, String, String)(AddressOf Log_), proceso, archivo, texto)
            Return
        End If
        Try
            ListLog.Items.Insert(0, texto)

            Dim accion As String = _Sesion.UtilidadProcesoArchivos.Accion(proceso)

            If archivo <> "" Then
                Dim variables = _Sesion.UtilidadProcesoArchivos.Variables(proceso, archivo)

                Dim iteraciones = 0
                ' Each pass takes the first {{name}} and replaces it with the variable whose name
                ' matches, ignoring case. For example, "MSG:Archivo {{NOMBRE}}" with the pair
                ' ("nombre","a.txt") becomes "MSG:Archivo a.txt". A name with no match stays in
                ' place, so the loop repeats until the 100-pass cap ends it.
                While InStr(accion, "{{") > 0
                    iteraciones += 1
                    If iteraciones > 100 Then
                        MsgBox("Se han alcanzado 1000 iteraciones!!" & vbCrLf & accion)
                        Exit While
                    End If


                    Dim nombreVariable = accion.STR_TextoEntreTexto("{{", "}}", 0)
                    If variables IsNot Nothing Then
                        For Each x In variables
                            If x.Item1.ToUpper = nombreVariable.ToUpper Then
                                accion = accion.Replace("{{" & nombreVariable & "}}", x.Item2)
                            End If
                        Next
                    End If
                End While
                ListLog.Items.Insert(0, accion)

                If accion <> "" Then
                    If accion.Length > 4 Then
                        ' The first four characters pick the action: "MSG:" shows the rest, "SQL:"
                        ' executes the rest, and "STRT" checks an 11-character prefix. The length
                        ' check guarantees that text follows the prefix.
                        Select Case accion.Substring(0, 4).ToUpper
                            Case "MSG:"
                                MsgBox(accion.Substring(4))
                            Case "SQL:"
                                _Sesion.Db.EjecutarSql(accion.Substring(4), False)
                            Case "STRT"
                                Select Case accion.Substring(0, 11).ToUpper
                                    Case "STRT_UBICA:"
                                        accion = accion.Substring(11)
                                        Dim ubicacion = Datos.VCad(accion, ":")
                                        Dim unicode = Datos.VCad(accion, ":")
                                        ' The location change runs only when both the location and
                                        ' the code taken from the remaining text are non-empty.
                                        If ubicacion <> "" And unicode <> "" Then
                                            Dim _msgError As String = ""
                                            _ST.Core.Empresa.ProduccionElementos.CambiarUbicacion(unicode, ubicacion, False, _msgError, "", "")
                                        End If
                                End Select
                        End Select
                    End If
                End If

                ' The success path decides what happens to the processed file. Empty leaves it
                ' alone, BORRAR/DEL/DELETE deletes it, and anything else is a folder to move it
                ' into. A path containing "\\" or ":\" is used as given; otherwise it is taken
                ' relative to the file's folder. For example, C:\in\a.txt with "ok" becomes
                ' ok\a.txt, then \ok\a.txt, then C:\in\ok\a.txt.
                Dim rutaOk As String = _Sesion.UtilidadProcesoArchivos.RutaOk(proceso)
                Select Case rutaOk.ToUpper
                    Case ""
                    Case "BORRAR", "DEL", "DELETE"
                        IO.File.Delete(archivo)
                    Case Else
                        If rutaOk.Substring(rutaOk.Length - 1, 1) = "\" Then
                        Else
                            rutaOk += "\"
                        End If
                        rutaOk += IO.Path.GetFileName(archivo)

                        If InStr(rutaOk, "\\") > 0 Or InStr(rutaOk, ":\") > 0 Then
                            IO.File.Move(archivo, rutaOk)
                        Else
                            If rutaOk.Substring(0, 1) = "\" Then
                            Else
                                rutaOk = "\" + rutaOk
                            End If
                            rutaOk = IO.Path.GetDirectoryName(archivo) + rutaOk
                            IO.File.Move(archivo, rutaOk)
                        End If

                End Select

            End If

            If _numeroMaximoFilas <> 0 Then
                borraLog(_numeroMaximoFilas)
            End If

        Catch x As Exception
            ' A failure is written into the log itself. The error dialog appears only if even that
            ' insert fails.
            Try
                ListLog.Items.Insert(0, x.ToString)
            Catch x2 As Exception
                Util.MostrarError(x, "")
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the first dejarFilas rows, which are the newest since entries go in at index 0. It
    ''' removes from the end backwards so the indices still to visit stay valid. For example, with
    ''' 1003 rows and a limit of 1000, it removes indices 1002 to 1000. Passing 0 empties the list.
    ''' </summary>
    Private Function borraLog(dejarFilas As Integer) As Boolean
        Try
            If ListLog.Items.Count > dejarFilas Then
                For i As Integer = ListLog.Items.Count - 1 To dejarFilas Step -1
                    ListLog.Items.RemoveAt(i)
                Next
            End If
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try

    End Function
#End Region

#Region "Controles"
    Private Function iniciar() As Boolean
        ' The green background signals that the routines are running. detener restores the colour
        ' saved at load.
        Me.BackColor = Color.LightGreen
        Dim res = _Sesion.UtilidadProcesoArchivos.iniciar
        _iniciado = res

        ActivarControles()
        If res Then
            ' Each routine gets a start line naming its path and filter before Log_ is attached to
            ' its Log event.
            For posicion = 0 To _Sesion.UtilidadProcesoArchivos.NumeroProcesos - 1
                Dim p = _Sesion.UtilidadProcesoArchivos(posicion)
                Log_(p.proceso, "", Format(Now, "G") + " - Proceso " + p.proceso + " - Iniciado en " + p.ruta + "  Filtro: " + p.filtro)
                AddHandler p.Log, AddressOf Log_
            Next
        Else
            ' A failed start goes through detener so the colour, flag and buttons return to the
            ' idle state.
            detener()
        End If
        Return res
    End Function


    Private Function detener() As Boolean
        Me.BackColor = _colorFondo

        _Sesion.UtilidadProcesoArchivos.detener()
        _iniciado = False

        ActivarControles()
        Return True
    End Function

    ''' <summary>
    ''' While running, only Detener stays enabled. Start, actions, close and the window's control
    ''' box are disabled, so the form cannot be closed mid-run.
    ''' </summary>
    Private Function ActivarControles() As Boolean
        BBI_Iniciar.Enabled = Not _iniciado
        BBI_Acciones.Enabled = Not _iniciado
        BBI_Detener.Enabled = _iniciado
        BBI_Cerrar.Enabled = Not _iniciado
        Me.ControlBox = Not _iniciado

        Return True
    End Function

    Private Sub BBI_Iniciar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Iniciar.ItemClick
        Try
            iniciar()
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try
    End Sub

    Private Sub BBI_Detener_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Detener.ItemClick
        Try
            detener()
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try
    End Sub

    Private Sub BBI_Acciones_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Acciones.ItemClick
        Try
            _Sesion.UtilidadProcesoArchivos.WinPantallaMaestro(Nothing, "")
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try
    End Sub

    Private Sub BBI_Borrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Borrar.ItemClick
        Try
            If MsgBox("¿Vacío la lista?", vbYesNo) = MsgBoxResult.Yes Then
                borraLog(0)
            End If
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try
    End Sub

    Private Sub ListLog_DoubleClick(sender As Object, e As EventArgs) Handles ListLog.DoubleClick
        Try
            ' Shows the selected line in full. With nothing selected, the resulting exception is
            ' silently ignored.
            MsgBox(ListLog.SelectedItem.ToString)
        Catch x As Exception

        End Try
    End Sub

    Private Sub BBI_Copiar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Copiar.ItemClick
        Try
            Call DorraLor.ClXtraEditors.ClXtraList.CopiaListado(ListLog)
            Util.DarMensaje("Ok")
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try
    End Sub

    Private Sub BBI_NMaxFilas_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_NMaxFilas.ItemClick
        Try
            Dim valorMaximoFilas = _numeroMaximoFilas.ToString
            If Util.StrInputBox("Nº máximo de filas en el LOG:", valorMaximoFilas, True, False, "", False, False, False, False) Then
                ' Negative input becomes positive and 0 means unlimited. Non-numeric input makes
                ' CInt throw, which the Catch reports.
                _numeroMaximoFilas = Math.Abs(CInt(valorMaximoFilas))
                If _numeroMaximoFilas = 0 Then
                    BBI_NMaxFilas.Caption = "Nº máximo filas: Ilimitado"
                Else
                    BBI_NMaxFilas.Caption = "Nº máximo filas:" + _numeroMaximoFilas.ToString
                End If
            End If
        Catch x As Exception
            Util.MostrarError(x, "")
        End Try
    End Sub

#End Region

End Class
End Namespace
