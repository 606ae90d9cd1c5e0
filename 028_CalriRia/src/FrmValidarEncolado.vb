''' <summary>
''' Watches a configured scan folder and turns a newly created file into a document record, then
''' assigns it a template and processes it. Meanwhile a grid lists the documents created on the
''' chosen date and shows the selected one's PDF in the second panel of the split container. Load
''' builds the extractor from the core's database connection, copies the folder and filter
''' parameters into text boxes, starts the watcher through Iniciar and fills the grid. RellenaLista
''' creates the grid manager on its first call, so the handlers that read it depend on that first
''' fill having run. Closing stops watcher events before emptying the grid.
''' </summary>
Public Class FrmValidarEncolado
    Private _core As __Core
    Private _te As StrTextExtractor.__TextExtractor
    ''' <summary>
    ''' Stays Nothing until the first RellenaLista call, and FormClosing checks for that case before
    ''' emptying it.
    ''' </summary>
    Private _gridDoc As DorraLor.XtraGridManager
    ''' <summary>
    ''' The core passed in supplies the database connection, the configuration parameters and the
    ''' company screens used by the other handlers.
    ''' </summary>
    Sub New(ByVal core_ As __Core)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _core = core_

    End Sub

    Private Sub BLotes_Click(sender As Object, e As EventArgs) Handles BLotes.Click
        Try

            _core.Empresa.Produccion.Lotes.WinPantallaMaestro(Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrmValidarEncolado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The dictionary path is built from the application folder, so
            ' StrTextExtractor.XmlDiccionario has to sit next to the executable.
            _te = New StrTextExtractor.__TextExtractor(_core.dbE.TipoConexion, _core.dbE.CnxCadenaCompleta, _core.dbE.CnxNombre, My.Application.Info.DirectoryPath & "\StrTextExtractor.XmlDiccionario")
            ' RellenaLista parses this text back with CDate, so the box must keep a valid date
            ' string.
            TFecha.Text = Now().ToShortDateString()
            ' An empty route here makes Iniciar refuse to start the watcher.
            TDocScanEncol_Ruta.Text = _core.ParametroConfiguracion("DocScanEncol_Ruta")
            TDocScanEncol_Filtro.Text = _core.ParametroConfiguracion("DocScanEncol_Filtro")

            ' The watcher starts before the first fill, so a failing list does not stop folder
            ' monitoring. Errors here are shown to the user.
            Iniciar()

            RellenaLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function RellenaLista() As Boolean
        Try


            If _gridDoc Is Nothing Then
                ' Built once and reused for every later refill.
                _gridDoc = New DorraLor.XtraGridManager(GridDocs, _core.dbE, "DocSan", "Evdebex", "")

            End If

            ' The cast drops the time part, so a document created at any hour of the date in
            ' TFecha matches. Rows come back ordered by IdDoc.
            Dim SQL = "SELECT * FROM " & _te.Documentos.Tabla & " " & _te.Documentos.AliasTabla(False) & " WHERE CAST(FechaCrea AS DATE)=" & _core.dbE.SQL.A_Fecha(CDate(TFecha.Text), False) & " ORDER BY IdDoc"

            Return _gridDoc.RellenaLista(SQL)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Function Iniciar() As Boolean
        Try


            Dim FSW_Ruta As String = TDocScanEncol_Ruta.Text
            ' With no route the watcher stays disabled and the method returns False.
            If FSW_Ruta <> "" Then
                Dim FSW_Filtro As String = TDocScanEncol_Filtro.Text
                ' An empty filter falls back to *.*, so any file created in the folder raises
                ' Created. A filter such as *.pdf would limit events to PDFs.
                If FSW_Filtro = "" Then
                    FSW_Filtro = "*.*"

                End If
                FSW.Filter = FSW_Filtro
                ' Assigning a folder that does not exist throws, and the catch below reports it
                ' and returns False before events are enabled.
                FSW.Path = FSW_Ruta
                FSW.EnableRaisingEvents = True
                SW.Util.DarMensaje("Iniciado")
                Return True
            Else
                MsgBox("No se ha indicado la ruta de escaneo")
                Return False
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub BEncolados_Click(sender As Object, e As EventArgs) Handles BEncolados.Click
        Try
            _core.Empresa.Produccion.Lotes.LotesEncolados.WinPantallaMaestro(Nothing, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function MostrarDocumentoPDF() As Boolean
        Try

            ' A collapsed viewer panel skips loading, so no file is opened while it cannot be
            ' seen.
            If SplitContainerControl1.Collapsed Then
                Return False
            End If
            Dim row = _gridDoc.FilaActual
            If row IsNot Nothing Then
                ' The id comes from the key column of the current row. A zero id falls through to
                ' the final False.
                Dim idDoc = _te.Db.A_Integer(row(_te.Documentos.CampoId))
                If idDoc <> 0 Then
                    Dim ficheroPdf = _te.Documentos.ValorCampo_s(idDoc, "Ruta")
                    ' A stored path that no longer exists only shows a message with that path.
                    If IO.File.Exists(ficheroPdf) Then
                        Dim c = SW.Util.MostrarArchivo(SplitContainerControl1.Panel2, ficheroPdf, 0)
                        ' True only when the shown control is a StrPdfViewer. Any other result
                        ' falls through to False.
                        If c IsNot Nothing AndAlso TypeOf (c) Is SW.StrPdfViewer Then
                            Return True
                        End If
                    Else
                        SW.Util.DarMensaje("No encontrado " & ficheroPdf)
                        Return False
                    End If

                End If
            End If
            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try

    End Function

    Private Sub gridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        Try
            MostrarDocumentoPDF()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FSW_Created(sender As Object, e As IO.FileSystemEventArgs) Handles FSW.Created
        Try
            ' A zero id means no document was registered, so both the refill and processing are
            ' skipped.
            Dim id = _te.Documentos.NuevoDocumento(e.FullPath)
            If id <> 0 Then
                ' The refill comes before processing so the new row is listed before the template
                ' and processing steps run.
                RellenaLista()
                Procesar(id)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Function Procesar(ByVal id As Integer) As Boolean
        Try

            ' The template has to be assigned before processing. Each stage refills the grid so
            ' its result shows. Failures stay on screen for 6000 ms and success for 2000 ms.
            If _te.Documentos.AsignarPlantilla(id, "", Nothing) Then
                SW.Util.DarMensaje("Plantilla OK")
                RellenaLista()
                ' Only a result above zero counts as success. Zero or less ends at the final
                ' Return False.
                If _te.Documentos.Procesar(id, Nothing, Nothing) > 0 Then
                    _core.Utilidades.W_Ok("Ok", 2000)
                    RellenaLista()
                    Return True
                Else
                    _core.Utilidades.W_Ko("Error procesando", 6000, False)
                    RellenaLista()
                End If
            Else
                _core.Utilidades.W_Ko("Error asignando plantilla", 6000, False)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    Private Sub FrmValidarEncolado_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Events are switched off first so a file arriving during close cannot start a refill
            ' of the grid being emptied.
            FSW.EnableRaisingEvents = False
            If _gridDoc IsNot Nothing Then
                _gridDoc.VaciarLista()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BRehacerLista_Click(sender As Object, e As EventArgs) Handles BRehacerLista.Click
        RellenaLista()

    End Sub

    Private Sub FrmValidarEncolado_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    ' Same refill as BRehacerLista, using the current date in TFecha.
                    RellenaLista()
            End Select

        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTextExtractor_Click(sender As Object, e As EventArgs) Handles BTextExtractor.Click
        Try

            _te.WinPantallaTextExtractor(False)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TFecha_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TFecha.ButtonClick
        Try
            SW.Util.MostrarCalendario(TFecha, "")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BProcesar_Click(sender As Object, e As EventArgs) Handles BProcesar.Click
        Try
            ' Works on the whole selection, not the current row, so several documents can be
            ' reprocessed in one click.
            Dim tb = _gridDoc.Seleccion
            If tb Is Nothing OrElse tb.Rows.Count = 0 Then
                SW.Util.DarMensaje("Seleccione documentos")
                Exit Sub
            End If
            For Each row As DataRow In tb.Rows
                Dim id = _core.dbE.A_Integer(row("IdDoc"))
                ' Procesar catches its own errors, so one failing document does not stop the rest
                ' of the loop.
                Procesar(id)
            Next
        Catch ex As Exception
        End Try
    End Sub
End Class
