' Registers PDF files with the text-extraction object passed to the constructor, lists the
' registered documents in a grid, and runs template assignment, processing and field viewing over
' the selected grid rows. Files arrive through a file picker or a folder picker. Both call
' NuevoDocumento on the extractor's document set and then rebuild the grid through
' RellenaDocumentos. The session box filters that list, and the extractor's IdSesionGenerado event
' writes new session ids into it. Batch results go to a message window and to the ListLog list,
' which can be copied or cleared.
Imports StrExtensiones
Imports StrTextExtractor.ClStrTextExtractor
Imports SW

Public Class FrmProceso

    ''' <summary>
    ''' Declared WithEvents so that assigning it in the constructor attaches the IdSesionGenerado
    ''' handler below.
    ''' </summary>
    Private WithEvents _te As __TextExtractor

    ''' <summary>
    ''' Stays Nothing until the first RellenaDocumentos call, so the batch buttons treat a
    ''' never-filled list as having no selection.
    ''' </summary>
    Private _strGridDocs As DorraLor.XtraGridManager

    ''' <summary>
    ''' The form keeps the extractor it is given, and all database access goes through its Db and
    ''' Documentos members.
    ''' </summary>
    Public Sub New(te_ As __TextExtractor)

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        _te = te_
    End Sub

    ''' <summary>
    ''' Raised by the extractor when it generates a session. Showing the id and reloading narrows
    ''' the grid to that session's documents.
    ''' </summary>
    Public Sub Te_IdSesionGenerado(id As Integer) Handles _te.IdSesionGenerado
        TIdSesion.Text = id.ToString
        RellenaDocumentos()
    End Sub

    Private Sub BArchivo_Click(sender As Object, e As EventArgs) Handles BArchivo.Click
        Try
            Dim dialogo As New OpenFileDialog With {.Title = "Seleccionar archivos", .Filter = "*.pdf|*.pdf", .Multiselect = True}
            If dialogo.ShowDialog() = DialogResult.OK Then
                ' Each selected path is taken whole, so a comma in a folder or file name stays in
                ' it. Cancelling the picker shows "Cancelado".
                For Each archivo As String In dialogo.FileNames
                    _te.Documentos.NuevoDocumento(archivo)
                Next

                RellenaDocumentos()

            Else
                SW.Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Builds a query for documents whose FechaAnulacion is NULL, from the table named by
    ''' Documentos.Tabla, and hands it to the grid manager. Returns False after showing the error if
    ''' anything throws. For example, with TIdSesion "12" the query ends "WHERE D.FechaAnulacion IS
    ''' NULL AND IdSesion=12". With an empty box, no session filter is added.
    ''' </summary>
    Private Function RellenaDocumentos() As Boolean
        Try
            If _strGridDocs Is Nothing Then
                ' Created once and reused, so later calls only refill the same grid.
                _strGridDocs = New DorraLor.XtraGridManager(GrLista, _te.Db, "ListaDocs", "Evdebex", "")
            End If

            ' IdDoc, Ruta and Plantilla are read by name from the selected rows in the handlers
            ' below, so they must stay in this column list.
            Dim sql As String = "SELECT D.IdDoc,D.Ruta,D.IdSesion"
            sql &= ",D.Plantilla,D.FechaProcesado"
            sql &= " FROM " & _te.Documentos.Tabla & " D"
            sql &= " WHERE D.FechaAnulacion IS NULL"
            If TIdSesion.Text <> "" Then
                sql &= " AND IdSesion=" & TIdSesion.Text.A_Integer
            End If

            Return _strGridDocs.RellenaLista(sql)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Takes only the chosen folder's top level. Extensions are upper-cased before the match, so
    ''' ".pdf" and ".Pdf" both count and any other file is ignored.
    ''' </summary>
    Private Sub BCarpeta_Click(sender As Object, e As EventArgs) Handles BCarpeta.Click
        Try
            Dim fb = New FolderBrowserDialog
            If fb.ShowDialog = DialogResult.OK Then

                Dim ruta As String = fb.SelectedPath

                Dim archivos As String() = IO.Directory.GetFiles(ruta)

                For Each archivo In archivos
                    Dim ext As String = IO.Path.GetExtension(archivo).ToUpper
                    Select Case ext
                        Case ".PDF"
                            _te.Documentos.NuevoDocumento(archivo)
                        Case Else
                    End Select
                Next

                RellenaDocumentos()

            Else
                SW.Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each edit pushes the value into the extractor's IdSesion and then reloads the grid with the
    ''' same value as its filter.
    ''' </summary>
    Private Sub TIdSesion_EditValueChanged(sender As Object, e As EventArgs) Handles TIdSesion.EditValueChanged
        Try

            _te.IdSesion = TIdSesion.Text.A_Integer

            RellenaDocumentos()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Calls AssignarPlantilla for every selected row. Each failure opens its own message box
    ''' before the summary, so three failures mean three dialogs. The grid is not reloaded here, so
    ''' its Plantilla column keeps the values from the last load.
    ''' </summary>
    Private Sub BAsignarPlantilla_Click(sender As Object, e As EventArgs) Handles BAsignarPlantilla.Click
        Try

            If _strGridDocs Is Nothing Then
                Util.DarMensaje("No hay selección")
                Exit Sub
            End If

            ' Seleccion gives the selected rows as a DataTable carrying the columns chosen in
            ' RellenaDocumentos.
            Dim dt As DataTable = _strGridDocs.Seleccion
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Util.DarMensaje("No hay documentos seleccionados")
                Exit Sub
            End If


            Dim cOk As Integer = 0, cFail As Integer = 0
            For Each dr As DataRow In dt.Rows
                Dim id As Integer = _te.Db.A_Integer(dr("IdDoc"))

                Dim mensaje As String = ""
                If _te.Documentos.AsignarPlantilla(id, mensaje, ListLog) Then
                    cOk += 1
                Else
                    MsgBox(mensaje)
                    cFail += 1
                End If
            Next

            If cFail = 0 Then
                Util.DarMensaje(cOk & " OK")
            Else
                MsgBox("Plantilla asignada en " & cOk & " documentos" & vbCrLf & " **** " & cFail & "Fallos")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub FrmProceso_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each selection change previews the current row's file in the split panel.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged

        Try

            MostrarDocumentoPDF()


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns False, without a preview, when the second panel is collapsed, no row is current, or
    ''' the id is 0. The path is re-read from the database by id, not taken from the grid row.
    ''' Returns True only when the control placed in Panel2 is a StrPdfViewer.
    ''' </summary>
    Private Function MostrarDocumentoPDF() As Boolean
        Try
            If SplitCVinculos.Collapsed Then Exit Function

            Dim dr As DataRow = _strGridDocs.FilaActual
            If dr Is Nothing Then Exit Function

            Dim id As Integer = _te.Db.A_Integer(dr(_te.Documentos.CampoId))
            If id = 0 Then Exit Function

            Dim ruta As String = _te.Documentos.ValorCampo_s(id, "Ruta")
            If IO.File.Exists(ruta) = False Then
                Util.DarMensaje("No encontrado " & ruta)
                Return False
            End If

            Dim ctl As Control = Util.MostrarArchivo(SplitCVinculos.Panel2, ruta, Util.Visor.eVisor.PDF)

            If TypeOf ctl Is StrPdfViewer Then
                Return True
            End If

            Return False

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The panel carries a vertical caption.
    ''' </summary>
    Private Sub P1_Paint(sender As Object, e As PaintEventArgs) Handles P1.Paint
        Try
            Dim f As Font = P1.Font
            Dim b As Brush = Brushes.Black

            ' Girar los gráficos para hacer el texto vertical
            e.Graphics.TranslateTransform(f.Height, 0)
            ' The rotation acts on drawing coordinates before the translation. Rotating 90 degrees
            ' puts the text's line height on negative x, from -height to 0. Shifting by f.Height
            ' brings it back to 0 to height, so the text runs down the left edge.
            e.Graphics.RotateTransform(90)

            ' Dibujar el texto vertical en el PictureBox
            e.Graphics.DrawString("Arrastre aquí sus documentos",
                      f, b, New PointF(0, 0))

        Catch ex As Exception

        End Try
    End Sub

    Private Sub P1_DragEnter(sender As Object, e As DragEventArgs) Handles P1.DragEnter

    End Sub

    ''' <summary>
    ''' Highlights the drop area while something is dragged over it. DragLeave restores the colours.
    ''' </summary>
    Private Sub P1_DragOver(sender As Object, e As DragEventArgs) Handles P1.DragOver
        P1.BackColor = Color.Coral
        P1.Cursor = Cursors.Hand

    End Sub

    Private Sub P1_DragLeave(sender As Object, e As EventArgs) Handles P1.DragLeave

        P1.BackColor = Color.White
        P1.Cursor = Cursors.Default
    End Sub

    Private Sub P1_DragDrop(sender As Object, e As DragEventArgs) Handles P1.DragDrop
        Try

            e.Effect = DragDropEffects.Link

            MsgBox(e.Data.GetDataPresent(DataFormats.Text))


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rows with an empty Plantilla are written to both the message window and ListLog, counted as
    ''' failures and skipped. Whatever Procesar returns is added to contOk. Plantilla is read from
    ''' the grid as last loaded, so rows given a template since then need a reload (F5 or
    ''' BRehacerLista) first.
    ''' </summary>
    Private Sub BProcesar_Click(sender As Object, e As EventArgs) Handles BProcesar.Click
        Try

            If _strGridDocs Is Nothing Then
                Util.DarMensaje("No hay selección")
                Exit Sub
            End If

            Dim dt As DataTable = _strGridDocs.Seleccion
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Util.DarMensaje("No hay documentos seleccionados")
                Exit Sub
            End If


            Dim contOk As Integer = 0, contFail As Integer = 0
            Dim LW As New SW.FListaMensajes
            For Each dr As DataRow In dt.Rows
                Dim id As Integer = _te.Db.A_Integer(dr("IdDoc"))
                Dim plantilla As String = dr("Plantilla").ToString
                If plantilla = "" Then
                    Dim mensaje As String = "** Error: El documento " & id & " no tiene plantilla asignada"
                    LW.NuevaLinea(mensaje)
                    _te.RegistrarLogLista(ListLog, mensaje)
                    contFail += 1
                    Continue For
                End If
                ' With three selected rows, one of them without a template, contFail is 1 and
                ' contOk is the sum of the two Procesar results.
                contOk += _te.Documentos.Procesar(id, LW, ListLog)

            Next

            If contFail = 0 Then
                Util.DarMensaje(contOk & " OK")
            Else
                LW.NuevaLinea("Procesados " & contOk & " documentos" & vbCrLf & " **** " & contFail & "Fallos")
            End If
            ' Shown modally in both branches, so the per-document lines appear even after the "OK"
            ' message. The grid is then reloaded so FechaProcesado reflects the run.
            LW.ShowDialog()
            LW.Dispose()

            RellenaDocumentos()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' The path comes from the grid row, not the database. The file opens in its own viewer window
    ''' under the MDI parent.
    ''' </summary>
    Private Sub BAbrirActual_Click(sender As Object, e As EventArgs) Handles BAbrirActual.Click
        Try

            If _strGridDocs Is Nothing Then
                Util.DarMensaje("Seleccione documento")
                Exit Sub
            End If

            Dim dr As DataRow = _strGridDocs.FilaActual
            If dr Is Nothing Then
                Util.DarMensaje("Seleccione documento")
                Exit Sub
            End If

            Dim nombre As String = dr("Ruta").ToString
            If IO.File.Exists(nombre) = False Then
                MsgBox("Archivo no encontrado" & vbCrLf & nombre)
                Exit Sub
            End If


            Dim f = New SW.__VisorPDF(nombre, SW.__VisorPDF.Acciones.Ver, MdiParent, SW.__VisorPDF.TipoMenus.AppWord, "{STR}", Nothing)
            f.Show()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub

    ''' <summary>
    ''' Same selection and template checks as processing, but it calls VerCampos. Errors go only to
    ''' the message window, with Nothing in place of the log list, and the grid is not reloaded.
    ''' </summary>
    Private Sub BVerCampos_Click(sender As Object, e As EventArgs) Handles BVerCampos.Click
        Try

            If _strGridDocs Is Nothing Then
                Util.DarMensaje("No hay selección")
                Exit Sub
            End If

            Dim dt As DataTable = _strGridDocs.Seleccion
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Util.DarMensaje("No hay documentos seleccionados")
                Exit Sub
            End If


            Dim contOk As Integer = 0, contFail As Integer = 0
            Dim lW As New SW.FListaMensajes
            For Each dr As DataRow In dt.Rows
                Dim id As Integer = _te.Db.A_Integer(dr("IdDoc"))
                Dim plantilla As String = dr("Plantilla").ToString
                If plantilla = "" Then
                    lW.NuevaLinea("** Error: El documento " & id & " no tiene plantilla asignada")
                    contFail += 1
                    Continue For
                End If
                contOk += _te.Documentos.VerCampos(id, lW, Nothing)
            Next

            If contFail = 0 Then
                Util.DarMensaje(contOk & " OK")
            Else
                lW.NuevaLinea(contOk & " documentos" & vbCrLf & " **** " & contFail & "Fallos")
            End If
            lW.ShowDialog()
            lW.Dispose()


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BRehacerLista_Click(sender As Object, e As EventArgs) Handles BRehacerLista.Click
        RellenaDocumentos()
    End Sub

    ''' <summary>
    ''' F5 reloads the list. Every other key is ignored.
    ''' </summary>
    Private Sub FrmProceso_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.F5
                    RellenaDocumentos()
                Case Else

            End Select

        Catch ex As Exception
        End Try
    End Sub

    Private Sub BLogCopiar_Click(sender As Object, e As EventArgs) Handles BLogCopiar.Click
        Try
            ' Copies the current contents of the log list through the library helper.
            DorraLor.ClXtraEditors.ClXtraList.CopiaListado(ListLog)
            Util.DarMensaje("OK")

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub

    Private Sub BVaciarLog_Click(sender As Object, e As EventArgs) Handles BVaciarLog.Click
        Try
            ' Clears only the on-screen log list, and only after a Yes answer.
            Select Case MsgBox("¿Desea vaciar la lista del log?", MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes

                    ListLog.Items.Clear()

                Case Else
            End Select

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")

        End Try
    End Sub
End Class
