' Watches a folder and prints each file written or created there as a label, deleting the file
' once the print succeeds. Load reads the folder from the EtiRutaAgenteImpr configuration
' parameter, falling back to C:\ with a warning when it is empty, and then starts the watcher. The
' path box and the folder picker later retarget that same watcher. Errors are shown through
' SW.Util.MostrarError rather than propagated.
Namespace StrTrazabilidad
Public Class FEtiWatcher
    ''' <summary>
    ''' Created in Load and retargeted by TRuta_TextChanged, so both depend on this one instance.
    ''' </summary>
    Dim _FSW As IO.FileSystemWatcher

    Private Sub FEtiWatcher_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' Must exist before TRuta.Text is assigned below, because that assignment raises
            ' TextChanged, which sets _FSW.Path.
            _FSW = New IO.FileSystemWatcher()
            TRuta.Text = _ST.Core.ParametroConfiguracion("EtiRutaAgenteImpr")
            If TRuta.Text = "" Then
                MsgBox("Defina la ruta mediante el parámetro: EtiRutaAgenteImpr")
                TRuta.Text = "C:\"
            End If
            LInfo.Text = ""
            _FSW.Path = TRuta.Text
            ' Changed events fire only when a file's last-write time changes.
            _FSW.NotifyFilter = IO.NotifyFilters.LastWrite
            _FSW.Filter = "*.*"
            AddHandler _FSW.Changed, AddressOf OnChanged
            AddHandler _FSW.Created, AddressOf OnChanged
            _FSW.EnableRaisingEvents = True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Raised on a thread-pool thread, since no SynchronizingObject is set.
    ''' </summary>
    Private Sub OnChanged(source As Object, e As IO.FileSystemEventArgs)
        Try
            Dim sRuta As String
            Dim sTexto As String
            Dim lImp As Boolean

            sRuta = e.FullPath
            sTexto = IO.File.ReadAllText(sRuta)
            ' An empty file is neither printed nor deleted.
            If sTexto <> "" Then
                lImp = _ST.Core.Utilidades.Etiquetado.ImprimeEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Sin_definir, sTexto, 1, Nothing, 0)
                Try
                    ' Deleting the file after printing keeps later events for it from printing the
                    ' label again. A failed print leaves the file for a later event.
                    If lImp Then IO.File.Delete(sRuta)
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub BRuta_Click(sender As Object, e As EventArgs) Handles BRuta.Click
        Try
            Dim folder As New FolderBrowserDialog()
            folder.SelectedPath = TRuta.Text
            If folder.ShowDialog() = DialogResult.OK Then
                TRuta.Text = folder.SelectedPath
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TRuta_TextChanged(sender As Object, e As EventArgs) Handles TRuta.TextChanged
        ' Folders that don't exist are skipped, since assigning them to Path would throw, so the
        ' last valid folder stays watched while the user types.
        If IO.Directory.Exists(TRuta.Text) Then
            _FSW.Path = TRuta.Text
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Me.WindowState = FormWindowState.Normal
    End Sub
End Class
End Namespace
