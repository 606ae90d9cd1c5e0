' Watches one folder for files that match a filter and reports them through the Log event.
' Creation and change notifications from a FileSystemWatcher, plus an optional polling Timer that
' re-lists matching files, all funnel into lanzarEvento. lanzarEvento suppresses a report when it
' repeats the last process and path logged. The constructor starts both sources immediately, and
' Finalizar stops the timer and disposes the watcher.
Imports System.IO
Imports SW

Namespace StrTrazabilidad
Friend Class __UtilidadProcesoArchivosExe

    Dim _fsw As FileSystemWatcher
    Dim _proceso As String
    Dim _ruta As String
    Dim _filtro As String
    Dim _Timer As Timer
    Private ReadOnly _bloqueoUltimo As New Object

    Public ReadOnly Property proceso As String
        Get
            Return _proceso
        End Get
    End Property

    Public ReadOnly Property ruta As String
        Get
            Return _ruta
        End Get
    End Property

    Public ReadOnly Property filtro As String
        Get
            Return _filtro
        End Get
    End Property


    ''' <summary>
    ''' ultimoProceso and ultimaRuta keep the last process and path logged by this instance. A file
    ''' that keeps raising Changed, or is found on every tick, is logged only once until a different
    ''' file is seen.
    ''' </summary>
    Private Function lanzarEvento(rutaArchivo As String, Optional tipoCambio As WatcherChangeTypes = WatcherChangeTypes.Created) As Boolean
        ' Static locals in an instance method are kept per instance, and the SyncLock guards them
        ' because watcher events can arrive concurrently. tipoCambio is concatenated as its
        ' numeric value, so a creation logs as 1 and a change as 4.
        Static ultimoProceso As String
        Static ultimaRuta As String

        Dim prefijo = Format(Now, "G") & " - " & _proceso
        Try
            Dim esNuevo As Boolean
            SyncLock _bloqueoUltimo
                esNuevo = Not (ultimoProceso = _proceso And ultimaRuta = rutaArchivo)
                If esNuevo Then
                    ultimoProceso = _proceso
                    ultimaRuta = rutaArchivo
                End If
            End SyncLock
            If esNuevo Then
                RaiseEvent Log(_proceso, rutaArchivo, prefijo & " - Archivo: " & rutaArchivo & " " & tipoCambio)
            End If
        Catch ex As Exception
            Try
                RaiseEvent Log(_proceso, rutaArchivo, prefijo & " - *** Excepción: " & ex.ToString)
            Catch ex1 As Exception
                Util.MostrarError(ex1)
            End Try
        End Try

    End Function

    Private Sub OnChanged(source As Object, e As FileSystemEventArgs)
        lanzarEvento(e.FullPath, e.ChangeType)
    End Sub
    Private Sub _Timer_Tick(sender As Object, e As EventArgs)
        Try
            ' Each tick re-lists all matching files. With a single file, only the first tick logs
            ' it. With files A and B both present, every tick logs A then B, because each one
            ' differs from the last path remembered.
            For Each s In System.IO.Directory.EnumerateFiles(_ruta, _filtro)
                ' Rechecked because a file can disappear between being listed and being reported.
                If IO.File.Exists(s) Then
                    lanzarEvento(s)
                End If
            Next
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try


    End Sub

    Public Event Log(proceso As String, archivo As String, textoLog As String)

    Public Sub Finalizar()
        Try
            If _Timer IsNot Nothing Then
                _Timer.Enabled = False
                _Timer = Nothing
            End If
            _fsw.EnableRaisingEvents = False
            _fsw.Dispose()
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Sub

    Public Sub New(proceso_ As String, ruta_ As String, filtro_ As String, segundosComprobacion As Integer)
        _proceso = proceso_
        _ruta = ruta_
        _filtro = filtro_

        _fsw = New FileSystemWatcher(ruta_, filtro_)
        ' Including LastAccess means that merely reading a watched file can raise Changed, which
        ' then goes through the same duplicate suppression.
        _fsw.NotifyFilter = NotifyFilters.FileName Or NotifyFilters.LastAccess Or NotifyFilters.LastWrite Or NotifyFilters.CreationTime

        AddHandler _fsw.Changed, AddressOf OnChanged
        AddHandler _fsw.Created, AddressOf OnChanged

        _fsw.EnableRaisingEvents = True

        If segundosComprobacion > 0 Then
            _Timer = New Timer
            ' Converts seconds to milliseconds, so 30 becomes 30000. A value of zero or less
            ' leaves _Timer as Nothing, and only the watcher reports files.
            _Timer.Interval = segundosComprobacion * 1000
            AddHandler _Timer.Tick, AddressOf _Timer_Tick
            _Timer.Enabled = True
        End If

    End Sub
End Class
End Namespace
