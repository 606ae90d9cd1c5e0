' Shared helpers for a WinForms/DevExpress UI. They cover modal prompts (text, date, PIN, message,
' email, open/save file), error reporting, 16x16 icon lookup, and an in-place preview of files or
' URLs inside a container control. Almost every public method wraps its dialog in Try/Catch and
' sends failures to MostrarError, then returns False, "" or Nothing. Whether that reporting shows
' a form or rethrows depends on the shared lanzarExcepcion flag. MostrarArchivo relies on
' VaciarContenedor to dispose the container's previous children before adding a new viewer, except
' when a PDF viewer already there can be reused.
Option Strict Off
Imports DevExpress.XtraPdfViewer

Namespace SW
Public Class Util
    ''' <summary>
    ''' Process-wide switch read by MostrarError: when True, errors are rethrown instead of shown.
    ''' Because each wrapper below calls MostrarError inside its Catch, the exception then escapes
    ''' the wrapper instead of becoming a False or "" result.
    ''' </summary>
    Public Shared lanzarExcepcion As Boolean = False

    ''' <summary>
    ''' Returns True once the form closes, however it was closed; False only when creating or
    ''' showing it raised an exception.
    ''' </summary>
    Public Shared Function WinPantallaCodigosEan() As Boolean
        Try
            Dim f As New FCodigosEan
            f.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ByRef respuesta both seeds the prompt and receives the answer; it changes only when the user
    ''' confirms with OK. The current cursor is saved and set to Default so a wait cursor is not
    ''' shown over the dialog, then restored on both OK and cancel.
    ''' </summary>
    Public Shared Function StrInputBox(pregunta As String, ByRef respuesta As String, Optional esNumerico As Boolean = False, Optional esFecha As Boolean = False, Optional titulo As String = "", Optional sePuedeAceptarEnBlanco As Boolean = False, Optional multiLinea As Boolean = False, Optional mostrarBotones As Boolean = False, Optional esPassword As Boolean = False) As Boolean
        Try
            Dim cursorPrevio As Cursor = Cursor.Current
            Cursor.Current = Cursors.Default
            Dim f As XF_Inputbox

            ' Date prompts use FrmPreguntarFecha instead of XF_Inputbox, and the numeric,
            ' multiline, button and password options are ignored. The seed is passed only if it
            ' parses as a date, so a value such as "abc" opens the dialog empty.
            If (esFecha) Then
                Dim sFecha As String = ""
                If (IsDate(respuesta)) Then
                    sFecha = respuesta
                End If
                Dim fFecha As New FrmPreguntarFecha(pregunta, sFecha)

                If (fFecha.ShowDialog = DialogResult.OK) Then
                    ' The date box text is returned as it stands; unlike MostrarCalendario, no
                    ' IsDate check is made here.
                    respuesta = fFecha.TFecha.Text

                    Cursor.Current = cursorPrevio
                    Return True
                Else
                    Cursor.Current = cursorPrevio
                    Return False
                End If
            End If

            ' All options are copied onto the form before ShowDialog, so it opens already
            ' configured and prefilled with the current respuesta.
            f = New XF_Inputbox
            f.EsNumerico = esNumerico
            f.EsFecha = esFecha
            f.VerBotones = mostrarBotones
            f.Pregunta = pregunta
            f.Titulo = titulo
            f.Respuesta = respuesta
            f.SePuedeAceptarEnBlanco = sePuedeAceptarEnBlanco
            f.Multilinea = multiLinea
            ' Masks the typed characters for password entry.
            If (esPassword) Then f.TRespuesta.PasswordChar = "¥"c

            If (f.ShowDialog = Windows.Forms.DialogResult.OK) Then
                respuesta = f.Respuesta

                Cursor.Current = cursorPrevio
                Return True
            Else
                Cursor.Current = cursorPrevio
                Return False
            End If
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
#Region "Mensajes de error"
    ''' <summary>
    ''' Returns True after the modal error form closes. In throwing mode, a Nothing ex is replaced
    ''' by a new exception whose message is informacionAdicional, so Throw always has an object.
    ''' Rethrowing with Throw ex restarts the exception's stack trace at this method.
    ''' </summary>
    Public Shared Function MostrarError(ex As Exception, Optional informacionAdicional As String = "") As Boolean
        If (lanzarExcepcion = True) Then
            If (ex Is Nothing) Then
                ex = New Exception(informacionAdicional)
            End If
            Throw ex
        End If

        Dim f As New FUtilError(ex, informacionAdicional, "")
        f.ShowDialog()

        Return True
    End Function
#End Region

#Region "Control de fechas"
    ''' <summary>
    ''' A year of 1900 or earlier, which includes an unset Date (year 1), opens the dialog empty;
    ''' otherwise the date is passed in short date format "d". fecha is updated only on OK with
    ''' parseable text, and that String-to-Date assignment relies on Option Strict Off.
    ''' </summary>
    Public Shared Function MostrarCalendario(ByRef fecha As Date) As Boolean
        Try
            Dim sFecha As String = ""
            If (fecha.Year > 1900) Then
                sFecha = Format(fecha, "d")
            End If
            Dim f As New FrmPreguntarFecha("", sFecha)

            If (f.ShowDialog = Windows.Forms.DialogResult.OK) Then
                If (IsDate(f.TFecha.Text)) Then
                    fecha = f.TFecha.Text
                    Return True
                End If

            End If
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The incoming string is handed to the dialog unchecked. It is overwritten only when the user
    ''' presses OK and the text parses as a date; otherwise the caller's value is kept.
    ''' </summary>
    Public Shared Function MostrarCalendario(ByRef sFecha As String) As Boolean
        Try
            Dim f As New FrmPreguntarFecha("", sFecha)

            If (f.ShowDialog = Windows.Forms.DialogResult.OK) Then
                If (IsDate(f.TFecha.Text)) Then
                    sFecha = f.TFecha.Text
                    Return True
                End If

            End If
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other overloads, the text is written back on OK without an IsDate check. When a
    ''' control is given, it also receives the text and the focus, so a caller can fill a text box
    ''' directly.
    ''' </summary>
    Public Shared Function MostrarCalendario(Optional controlTexto As Windows.Forms.Control = Nothing, Optional ByRef sFecha As String = "") As Boolean
        Try
            Dim f As New FrmPreguntarFecha("", sFecha)

            If (f.ShowDialog = Windows.Forms.DialogResult.OK) Then
                sFecha = f.TFecha.Text
                If (controlTexto IsNot Nothing) Then
                    controlTexto.Text = sFecha
                    controlTexto.Focus()
                End If

                Return True
            End If
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function

#End Region

#Region "Pin"
    ''' <summary>
    ''' True only when FUtilPin closes with OK. This method makes no comparison of its own; pin and
    ''' info are handed to the form.
    ''' </summary>
    Public Shared Function PreguntarPin(pin As String, info As String) As Boolean
        Try
            Dim f As New FUtilPin(pin, info)
            If (f.ShowDialog = Windows.Forms.DialogResult.OK) Then
                Return True
            End If
            Return False
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
#End Region

#Region "Mensajes al usuario"
    ''' <summary>
    ''' The form is disposed as soon as f.Mensaje returns, so whatever Mensaje displays must be
    ''' finished by then.
    ''' </summary>
    Public Shared Function DarMensaje(Mensaje As String) As Boolean
        Try
            Dim f As New FUtilMensajes
            f.Mensaje(Mensaje)
            f.Dispose()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
#End Region

#Region "Correo"
    ''' <summary>
    ''' The form is built with blank values, and each non-empty argument then overwrites its field.
    ''' An empty string therefore leaves the form's own default in place. Returns True when the
    ''' dialog closes, whether or not anything was sent.
    ''' </summary>
    Public Shared Function FormEnviarEmail(Optional ByVal De As String = "", Optional ByVal Servidor As String = "", Optional ByVal Para As String = "", Optional ByVal CC As String = "", Optional ByVal CCO As String = "", Optional ByVal Asunto As String = "", Optional ByVal Archivos As String = "", Optional ByVal Cuerpo As String = "") As Boolean
        Try
            Dim f As New frmEmail("", "", "", "", "", "", Nothing, "", False)
            If (De <> "") Then f.TDe.Text = De
            If (Servidor <> "") Then f.TSmtpServidor.Text = Servidor
            If (Para <> "") Then f.TPara.Text = Para
            If (CC <> "") Then f.TCC.Text = CC
            If (CCO <> "") Then f.TCCO.Text = CCO
            If (Asunto <> "") Then f.TAsunto.Text = Asunto
            If (Archivos <> "") Then f.TArchivos.Text = Archivos
            If (Cuerpo <> "") Then f.TCuerpo.Text = Cuerpo
            f.ShowDialog()
            Return True
        Catch ex As Exception
            MostrarError(ex)
            Return False
        End Try
    End Function
#End Region

#Region "Imagenes"
    ''' <summary>
    ''' Maps the tiposImagen values to bitmaps in the project resources.
    ''' </summary>
    Public Class Imagen
        Public Enum tiposImagen
            ok
            cancelar
            cerrar
            copiar
            cortar
            pegar
            nuevo
            editar
            borrar
            anular
            guardar
            flechaAbajo
            flechaArriba
            imprimir
            vistaPrevia
            propiedades
            propiedadesConexion
            calendario
            refrescar
            clonar
        End Enum

        ''' <summary>
        ''' Size 32 has an empty branch, so it falls through and returns Nothing. Every other size,
        ''' including 0, is treated as 16. Callers must handle Nothing. Note that editar maps to the
        ''' Open icon and refrescar to Recurrence.
        ''' </summary>
        Public Shared Function recurso(tipo As tiposImagen, Optional tama As Integer = 16) As Bitmap
            Select Case tama
                Case 32

                Case Else ' 16
                    Select Case tipo
                        Case tiposImagen.ok
                            Return My.Resources.Ok_16x16
                        Case tiposImagen.cancelar
                            Return My.Resources.Cancel_16x16
                        Case tiposImagen.cerrar
                            Return My.Resources.Close_16x16
                        Case tiposImagen.copiar
                            Return My.Resources.Copy_16x16
                        Case tiposImagen.cortar
                            Return My.Resources.Cut_16x16
                        Case tiposImagen.pegar
                            Return My.Resources.Paste_16x16
                        Case tiposImagen.nuevo
                            Return My.Resources.New_16x16
                        Case tiposImagen.editar
                            Return My.Resources.Open_16x16
                        Case tiposImagen.borrar
                            Return My.Resources.Delete_16x16
                        Case tiposImagen.anular
                            Return My.Resources.Anular_16x16
                        Case tiposImagen.guardar
                            Return My.Resources.Save_16x16
                        Case tiposImagen.flechaAbajo
                            Return My.Resources.ArrowDown_16x16
                        Case tiposImagen.flechaArriba
                            Return My.Resources.ArrowUp_16x16
                        Case tiposImagen.imprimir
                            Return My.Resources.Print_16x16
                        Case tiposImagen.vistaPrevia
                            Return My.Resources.Preview_16x16
                        Case tiposImagen.propiedades
                            Return My.Resources.Propiedades_16x16
                        Case tiposImagen.propiedadesConexion
                            Return My.Resources.PropiedadesConexion_16x16
                        Case tiposImagen.calendario
                            Return My.Resources.Calendario_16x16
                        Case tiposImagen.refrescar
                            Return My.Resources.Recurrence_16x16
                        Case tiposImagen.clonar
                            Return My.Resources.Clone_16x16
                    End Select
            End Select

            Return Nothing
        End Function
    End Class
#End Region

#Region "Lectura/Escritura de archivos PDF"
    ''' <summary>
    ''' Returns "" on cancel or error. With MultiSeleccion the chosen paths are joined by commas;
    ''' for example, two files give "a.pdf,b.pdf". A path that itself contains a comma cannot be
    ''' split back unambiguously.
    ''' </summary>
    Public Shared Function FormAbrirArchivo(Optional ByVal Titulo As String = "Abrir archivo", Optional Nombre As String = "", Optional ByVal Filtro As String = "", Optional ByVal MultiSeleccion As Boolean = False) As String
        Try
            Dim Archivos As String = "", dialogo As New OpenFileDialog

            dialogo.Title = Titulo
            dialogo.Multiselect = MultiSeleccion
            dialogo.FileName = Nombre

            ' A trailing "|" would leave an unpaired description/pattern entry, which the Filter
            ' property rejects with an exception. So "PDF|*.pdf|" becomes "PDF|*.pdf".
            If Len(Filtro) > 0 Then
                If (Right(Filtro, 1) = "|") Then Filtro = Left(Filtro, Len(Filtro) - 1)
            End If

            dialogo.Filter = Filtro

            If dialogo.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                If MultiSeleccion Then
                    For Each nombre_archivo As String In dialogo.FileNames
                        ' The comma is added only between names, never before the first one.
                        If (Archivos <> "") Then Archivos = Archivos & ","
                        Archivos = Archivos & nombre_archivo

                    Next
                Else

                    Archivos = dialogo.FileName

                End If

            End If
            FormAbrirArchivo = Archivos
        Catch ex As Exception
            Util.MostrarError(ex, "Función AbrirArchivo()")
            FormAbrirArchivo = ""
        End Try
    End Function

    ''' <summary>
    ''' Same trailing-"|" trimming as FormAbrirArchivo. A single path is returned, or "" on cancel
    ''' or error.
    ''' </summary>
    Public Shared Function FormGuardarArchivo(Optional ByVal Titulo As String = "Guardar archivo", Optional Nombre As String = "", Optional ByVal Filtro As String = "") As String
        Try
            Dim Archivos As String = "", dialogo As New SaveFileDialog

            dialogo.Title = Titulo
            dialogo.FileName = Nombre

            If (Filtro <> "") Then
                If (Filtro.Substring(Filtro.Length - 1) = "|") Then Filtro = Filtro.Substring(0, Filtro.Length - 1)
            End If
            dialogo.Filter = Filtro

            If dialogo.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Archivos = dialogo.FileName

            End If
            FormGuardarArchivo = Archivos
        Catch ex As Exception
            Util.MostrarError(ex, "Función GuardarArchivo()")
            FormGuardarArchivo = ""
        End Try
    End Function


    ''' <summary>
    ''' Chooses a viewer by the source. Anything containing "://" goes to a WebBrowser without any
    ''' existence check. Existing files are handled by upper-cased extension, and everything else
    ''' gets a "not found" label. Returns the control now shown, or Nothing for an empty path or on
    ''' error.
    ''' </summary>
    Public Shared Function MostrarArchivo(controlContenedor As Windows.Forms.Control, archivo As String, Optional pagina As Integer = 0) As Windows.Forms.Control
        Try
            Dim sPdf As StrPdfViewer, esPrimerArchivo As Boolean, entornoNuevo As Boolean

            If (archivo = "") Then Return Nothing

            If (InStr(archivo, "://") > 0) Then 'puede ser un url, una dirección WEB
                VaciarContenedor(controlContenedor)
                Dim webLeer As New Windows.Forms.WebBrowser()
                controlContenedor.Controls.Add(webLeer)
                webLeer.Dock = Windows.Forms.DockStyle.Fill
                webLeer.Navigate(archivo)
                Return webLeer

            ElseIf (System.IO.File.Exists(archivo)) Then

                Dim extension As String = System.IO.Path.GetExtension(archivo).ToUpper
                Select Case extension
                    Case ".JPG", ".PNG", ".BMP", ".GIF", ".JPEG" 'permitidos en devexpress    TIFF 
                        If (True) Then
                            ' foto
                            VaciarContenedor(controlContenedor)
                            Dim foto As New DevExpress.XtraEditors.PictureEdit()
                            controlContenedor.Controls.Add(foto)
                            foto.Dock = Windows.Forms.DockStyle.Fill
                            ' Bitmap.FromFile keeps the file locked while that image lives, so the
                            ' picture is copied into a new Bitmap and the original is disposed at
                            ' the end of Using. This frees the file while the copy stays with the
                            ' PictureEdit until VaciarContenedor disposes it.
                            Using imagenArchivo As Image = Bitmap.FromFile(archivo)
                                foto.Image = New Bitmap(imagenArchivo)
                            End Using
                            foto.Properties.ShowMenu = True
                            foto.Properties.ShowZoomSubMenu = DevExpress.Utils.DefaultBoolean.True
                            foto.Properties.ShowScrollBars = True

                            Return foto
                        End If
                    Case ".PDF"
                        If True Then
                            ' Only the first child is checked. If it is already a StrPdfViewer it
                            ' is kept instead of rebuilt, and the document is reloaded only when
                            ' the path differs, ignoring case.
                            If (controlContenedor.Controls.Count > 0) AndAlso (TypeOf controlContenedor.Controls(0) Is StrPdfViewer) Then
                                entornoNuevo = False
                                sPdf = CType(controlContenedor.Controls(0), StrPdfViewer) 'Aprovechamos el control ya creado
                                If (sPdf.Archivo.ToUpper = archivo.ToUpper) Then
                                    esPrimerArchivo = False
                                Else
                                    esPrimerArchivo = True
                                End If
                            Else
                                entornoNuevo = True
                                sPdf = New StrPdfViewer
                                VaciarContenedor(controlContenedor)
                                controlContenedor.Controls.Add(sPdf)
                                sPdf.Dock = Windows.Forms.DockStyle.Fill
                                esPrimerArchivo = True
                            End If
                            If (esPrimerArchivo) Then
                                sPdf.PdfViewer.LoadDocument(archivo)
                                ' The FitToVisible zoom is applied only to a newly created viewer,
                                ' so a reused viewer keeps the zoom the user chose while switching
                                ' files.
                                If (entornoNuevo) Then
                                    ' asignamos un valor ppio
                                    sPdf.PdfViewer.ZoomMode = PdfZoomMode.FitToVisible
                                End If
                            End If

                            ' pagina 0 means keep the current page. Calling again with the same
                            ' file and pagina 3 jumps to page 3 without reloading.
                            If (pagina <> 0) Then
                                sPdf.PdfViewer.CurrentPageNumber = pagina
                            End If
                            Return sPdf
                        End If
                    Case ".TXT"
                        If True Then
                            'texto
                            VaciarContenedor(controlContenedor)
                            Dim mEdit As New DevExpress.XtraEditors.MemoEdit()
                            controlContenedor.Controls.Add(mEdit)
                            mEdit.Dock = Windows.Forms.DockStyle.Fill
                            ' The memo is filled and then set read-only, so the preview cannot
                            ' edit the text.
                            ' asignamos su contenido al memo
                            mEdit.Text = SL.Sistema.Archivo.LeerTodo(archivo, Nothing)
                            mEdit.Properties.ReadOnly = True
                            Return mEdit
                        End If
                    Case ".DOC_kkkkk", ".RTF_kkkk"
                        Return Nothing
                        'ficheros word
                    Case Else
                        ' Unsupported extensions get a label showing the extension and the path,
                        ' placed at 30,30 and not docked.
                        VaciarContenedor(controlContenedor)
                        Dim lbl As New DevExpress.XtraEditors.LabelControl
                        lbl.Text = "Vista previa no soportada para archivos " & extension & vbCrLf & archivo
                        lbl.Top = 30
                        lbl.Left = 30
                        controlContenedor.Controls.Add(lbl)
                        Return lbl
                End Select

            End If

            ' Reached only when the path is not a URL and no such file exists, because every
            ' extension branch returns.
            VaciarContenedor(controlContenedor)
            Dim lbl2 As New DevExpress.XtraEditors.LabelControl
            lbl2.Text = "Archivo no encontrado" & vbCrLf & archivo
            lbl2.Top = 30
            lbl2.Left = 30
            controlContenedor.Controls.Add(lbl2)
            Return lbl2

        Catch ex As Exception
            MostrarError(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Walks backwards because disposing a WinForms control removes it from its parent's Controls
    ''' collection; forward indexing would skip children. The PictureEdit image is detached and
    ''' disposed explicitly so the bitmap copied in MostrarArchivo is released with its control.
    ''' </summary>
    Private Shared Sub VaciarContenedor(controlContenedor As Windows.Forms.Control)
        For i As Integer = controlContenedor.Controls.Count - 1 To 0 Step -1
            Dim c As Windows.Forms.Control = controlContenedor.Controls(i)
            If (TypeOf c Is DevExpress.XtraEditors.PictureEdit) Then
                Dim pe As DevExpress.XtraEditors.PictureEdit = CType(c, DevExpress.XtraEditors.PictureEdit)
                Dim img As Image = pe.Image
                pe.Image = Nothing
                If (img IsNot Nothing) Then img.Dispose()
            End If
            c.Dispose()
        Next
        ' Clears any entries still left in the collection after the disposals.
        controlContenedor.Controls.Clear()
    End Sub

#End Region

End Class
End Namespace
