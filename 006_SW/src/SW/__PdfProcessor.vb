' Wraps a DevExpress PdfDocumentProcessor that is bound to one PDF path. It reads text and images
' from rectangular areas given in centimetres, and it edits pages in place. Each instance method
' passes the private processor to a shared __ method, so the same extraction also works with any
' processor the caller already holds. Coordinates are reordered and turned into a PdfDocumentArea
' before extraction. Editing methods work on the loaded document and save it back to the same
' path. When nothing is loaded, they load the file, call themselves once and close it in a Finally
' block, which leaves the connection state as they found it.
Imports SL
Imports DevExpress.Pdf
Imports System.Web.Services.Description
Imports StrExtensiones


Namespace SW
Public Class __PdfProcessor

    ''' <summary>
    ''' True only between a successful CargarArchivo and the next Cerrar; the editing methods check
    ''' it to decide whether to load and close the file themselves.
    ''' </summary>
    Private _conectado As Boolean
    Public ReadOnly Property Conectado As Boolean
        Get
            Return _conectado
        End Get
    End Property

    ''' <summary>
    ''' Created on the first successful load and reused across reloads; Cerrar closes its document
    ''' but keeps the object, so it can be non-Nothing while Conectado is False.
    ''' </summary>
    Private _processor As PdfDocumentProcessor
    Public ReadOnly Property Processor As PdfDocumentProcessor
        Get
            Return _processor
        End Get
    End Property

    ''' <summary>
    ''' Set only by the constructor; it is both the file that is loaded and the file every editing
    ''' method overwrites with SaveDocument.
    ''' </summary>
    Private _archivo As String
    Public ReadOnly Property Archivo As String
        Get
            Return _archivo
        End Get
    End Property

    ''' <summary>
    ''' Inicia con el archivo pdf
    ''' </summary>
    ''' <param name="archivo_"></param>
    ''' <remarks></remarks>
    Public Sub New(archivo_ As String)
        ' The path is stored before loading because CargarArchivo reads it through Archivo; a
        ' missing file still builds the instance, just not connected.
        _archivo = archivo_
        CargarArchivo()
    End Sub

    ''' <summary>
    ''' Carga el archivo, si ya estaba cargado lo recarga
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CargarArchivo() As Boolean

        ' Closing first makes a repeated call a reload of the file rather than a second load on
        ' top of an open document.
        Cerrar()

        ' When the file does not exist the result is False and Conectado stays False from Cerrar,
        ' so a previously loaded document is no longer in use.
        If IO.File.Exists(Archivo) Then
            If _processor Is Nothing Then _processor = New PdfDocumentProcessor()
            _processor.LoadDocument(Archivo)
            _conectado = True
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Cierra de ser necesario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Cerrar() As Boolean
        ' Closes only when a document is loaded; the result is True in every case, so it carries
        ' no success information.
        If Conectado Then _processor.CloseDocument()
        _conectado = False
        Return True
    End Function

    Public Function ExtraerImagen(pdfArea As PdfDocumentArea) As Bitmap
        Return __ExtraerImagen(_processor, pdfArea)
    End Function
    ''' <summary>
    ''' Keeps only the first bitmap the area yields; Nothing covers a Nothing processor or area as
    ''' well as an area with no images.
    ''' </summary>
    Public Shared Function __ExtraerImagen(dp As PdfDocumentProcessor, pdfArea As PdfDocumentArea) As Bitmap
        Dim l = __ExtraerImagenes(dp, pdfArea)
        If l Is Nothing OrElse l.Count = 0 Then
            Return Nothing
        Else
            Return l(0)
        End If
    End Function

    Public Function ExtraerImagen(pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double) As Bitmap
        Return __ExtraerImagen(_processor, pagina, x1_cm, y1_cm, x2_cm, y2_cm)
    End Function
    ''' <summary>
    ''' Goes through __PdfDocArea, so the corners may be given in any order.
    ''' </summary>
    Public Shared Function __ExtraerImagen(dp As PdfDocumentProcessor, pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double) As Bitmap
        Dim pdfArea = __PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
        Return __ExtraerImagen(dp, pdfArea)
    End Function

    Public Function PdfDocArea(pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double) As PdfDocumentArea
        Return __PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
    End Function
    ''' <summary>
    ''' Reads four values from the same string with VCad and ";" in the order x1, y1, x2, y2,
    ''' converts each with A_Double, then defers to the numeric overload for ordering and units.
    ''' </summary>
    Public Shared Function __PdfDocArea(pagina As Integer, coordenadasPuntoComa_cm As String) As PdfDocumentArea
        Dim x1 As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double
        Dim y1 As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double
        Dim x2 As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double
        Dim y2 As Double = VCad(coordenadasPuntoComa_cm, ";").A_Double

        Return __PdfDocArea(pagina, x1, y1, x2, y2)
    End Function
    Public Shared Function __PdfDocArea(pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double) As PdfDocumentArea
        ' The parameters are ByVal, so swapping only reorders the local corners: (x1 5, y1 8, x2
        ' 1, y2 2) becomes (1, 2, 5, 8), giving a rectangle with its lower corner first whatever
        ' order the caller used.
        If x1_cm > x2_cm Then Swap(x1_cm, x2_cm)
        If y1_cm > y2_cm Then Swap(y1_cm, y2_cm)

        ' Each centimetre value is divided by __PDF._inch_cm before it becomes a PdfRectangle
        ' coordinate.
        Dim x1 As Double = x1_cm / __PDF._inch_cm
        Dim y1 As Double = y1_cm / __PDF._inch_cm
        Dim x2 As Double = x2_cm / __PDF._inch_cm
        Dim y2 As Double = y2_cm / __PDF._inch_cm

        Dim pdfRect As New PdfRectangle(x1, y1, x2, y2)
        Return New PdfDocumentArea(pagina, pdfRect)
    End Function

    Public Function ExtraerImagenes(pdfArea As PdfDocumentArea) As IList(Of Bitmap)
        Return __ExtraerImagenes(_processor, pdfArea)
    End Function
    ''' <summary>
    ''' A Nothing processor or area gives Nothing rather than an empty list, so callers must test
    ''' for both, as __ExtraerImagen does.
    ''' </summary>
    Public Shared Function __ExtraerImagenes(dp As PdfDocumentProcessor, pdfArea As PdfDocumentArea) As IList(Of Bitmap)
        If dp Is Nothing Then
            Return Nothing
        End If
        If pdfArea Is Nothing Then
            Return Nothing
        End If
        Return dp.GetImages(pdfArea)
    End Function

    Public Function ExtraerImagenes(pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double) As IList(Of Bitmap)
        Return __ExtraerImagenes(_processor, pagina, x1_cm, y1_cm, x2_cm, y2_cm)
    End Function
    Public Shared Function __ExtraerImagenes(dp As PdfDocumentProcessor, pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double) As IList(Of Bitmap)
        Dim pdfArea = __PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
        Return __ExtraerImagenes(dp, pdfArea)
    End Function

    Public Function ExtraerTexto(pagina As Integer, coordenadasPuntoComa_cm As String, Optional clipToCropBox As Boolean = False) As String
        Dim pdfArea = __PdfDocArea(pagina, coordenadasPuntoComa_cm)

        Return ExtraerTexto(pdfArea, clipToCropBox)
    End Function
    ''' <summary>
    ''' Returns an empty string when no processor was ever created, that is when the file was
    ''' missing at construction and on every later load.
    ''' </summary>
    Public Function ExtraerTexto(pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double, Optional clipToCropBox As Boolean = False) As String
        If Not _processor Is Nothing Then
            Return __ExtraerTexto(_processor, pagina, x1_cm, y1_cm, x2_cm, y2_cm, clipToCropBox)
        Else
            Return ""
        End If
    End Function
    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, pagina As Integer, x1_cm As Double, y1_cm As Double, x2_cm As Double, y2_cm As Double, Optional clipToCropBox As Boolean = False) As String
        Dim pdfArea = __PdfDocArea(pagina, x1_cm, y1_cm, x2_cm, y2_cm)
        Return __ExtraerTexto(dp, pdfArea, clipToCropBox)
    End Function

    Public Function ExtraerTexto(pagina As Integer, Optional clipToCropBox As Boolean = False) As String
        Return __ExtraerTexto(_processor, pagina, clipToCropBox)
    End Function
    ''' <summary>
    ''' Page 0 means the whole document through dp.Text, and clipToCropBox is then ignored; any
    ''' other number is passed straight to GetPageText.
    ''' </summary>
    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, pagina As Integer, Optional clipToCropBox As Boolean = False) As String
        If dp Is Nothing Then
            Return ""
        End If

        Dim vTxt As String

        If pagina = 0 Then
            vTxt = dp.Text
        Else
            Dim vOption As New PdfTextExtractionOptions With {.ClipToCropBox = clipToCropBox}
            vTxt = dp.GetPageText(pagina, vOption)
        End If

        Return vTxt
    End Function

    Public Function ExtraerTexto(pdfArea As PdfDocumentArea, Optional clipToCropBox As Boolean = False) As String
        Return __ExtraerTexto(_processor, pdfArea, clipToCropBox)
    End Function
    ''' <summary>
    ''' A Nothing area extracts the text of the whole document but, unlike the page-0 case, still
    ''' applies clipToCropBox.
    ''' </summary>
    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, pdfArea As PdfDocumentArea, Optional clipToCropBox As Boolean = False) As String
        If dp Is Nothing Then
            Return ""
        End If

        Dim vTxt As String

        If pdfArea Is Nothing Then
            Dim vOption As New PdfTextExtractionOptions With {.ClipToCropBox = clipToCropBox}
            vTxt = dp.GetText(vOption)
        Else
            Dim vOption As New PdfTextExtractionOptions With {.ClipToCropBox = clipToCropBox}
            vTxt = dp.GetText(pdfArea, vOption)
        End If

        Return vTxt
    End Function

    Public Function ExtraerTexto(desde As PdfDocumentPosition, hasta As PdfDocumentPosition, Optional clipToCropBox As Boolean = False) As String
        Return __ExtraerTexto(_processor, desde, hasta, clipToCropBox)
    End Function
    Public Shared Function __ExtraerTexto(dp As PdfDocumentProcessor, desde As PdfDocumentPosition, hasta As PdfDocumentPosition, Optional clipToCropBox As Boolean = False) As String
        If dp Is Nothing Then
            Return ""
        End If

        Dim vTxt As String

        ' If either position is Nothing the whole document text is returned and the options are
        ' not used.
        If desde Is Nothing Or hasta Is Nothing Then
            vTxt = dp.Text
        Else
            Dim vOption As New PdfTextExtractionOptions With {.ClipToCropBox = clipToCropBox}
            vTxt = dp.GetText(desde, hasta, vOption)
        End If

        Return vTxt
    End Function

    Public ReadOnly Property NumeroPaginas As Integer
        Get
            ' cargadoAqui is True only when this getter loaded the file itself. In that case it
            ' closes the file again, so reading the count leaves the connection state as it found
            ' it. Returns 0 when the file cannot be loaded.
            Dim cargadoAqui As Boolean
            If Conectado Then
                cargadoAqui = False
            Else
                CargarArchivo()
                cargadoAqui = True
            End If

            Dim numPaginas As Integer
            If Conectado Then
                numPaginas = _processor.Document.Pages.Count
            Else
                numPaginas = 0
            End If

            If cargadoAqui Then
                Cerrar()
            End If

            Return numPaginas
        End Get
    End Property

    ''' <summary>
    ''' Gira todas las paginas del documento segun "angulo" (+90 siempre)
    ''' </summary>
    ''' <param name="angulo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GirarTodasLasPaginas(Optional angulo As Integer = 90) As Boolean
        ' Pages are numbered 1 to n here because GirarPagina takes 1-based numbers; each
        ' GirarPagina call saves the file, so the file is written once per page.
        If _conectado Then
            Dim n As Integer = _processor.Document.Pages.Count
            For i = 1 To n
                GirarPagina(i, angulo)
            Next
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean
                Try
                    r = GirarTodasLasPaginas(angulo)
                Finally
                    Cerrar()
                End Try
                ' Assigning to the function name sets the return value, so r is returned when End
                ' Function is reached.
                GirarTodasLasPaginas = r
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Gira la pagina especificada segun "angulo" (+90 siempre)
    ''' </summary>
    ''' <param name="pagina"></param>
    ''' <param name="angulo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GirarPagina(pagina As Integer, Optional angulo As Integer = 90) As Boolean
        If _conectado Then
            ' Mod keeps the sign of the angle: 450 becomes 90, while -90 stays -90.
            angulo = angulo Mod 360
            ' The 1-based page number is turned into a 0-based index into Pages.
            Dim pg = _processor.Document.Pages(pagina - 1)
            ' The sum is stored as it is, without reducing it: a page at 270 turned by 180 is
            ' given 450.
            pg.Rotate = pg.Rotate + angulo
            _processor.SaveDocument(Archivo)
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean
                Try
                    r = GirarPagina(pagina, angulo)
                Finally
                    Cerrar()
                End Try
                GirarPagina = r
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Anexa al final del documento lo que haya en rutaDoc
    ''' </summary>
    ''' <param name="rutaDoc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AnexarDocumento(Optional rutaDoc As String = "") As Boolean
        Dim vResultado As Boolean = False
        If _conectado Then

            ' An empty path opens a file chooser; if that returns empty as well, the method ends
            ' with False after a "Cancelado" message and nothing is saved.
            If rutaDoc = "" Then
                rutaDoc = Util.FormAbrirArchivo("Documento a anexar", "", "*.pdf|*.pdf", True)
                If rutaDoc = "" Then
                    Util.DarMensaje("Cancelado")
                    Return False
                End If
            End If
            If rutaDoc <> "" Then
                Dim nDoc As Integer = 0
                Dim nErr As Integer = 0
                Dim mensajes As FListaMensajes = New FListaMensajes()
                ' Several files are accepted as a comma-separated list; blank entries are skipped
                ' and each entry is trimmed.
                Dim aRutas() As String = rutaDoc.Split(","c)
                For Each vRuta_ As String In aRutas
                    Dim vRuta As String = vRuta_.Trim()
                    If Not String.IsNullOrWhiteSpace(vRuta) Then
                        If IO.File.Exists(vRuta) Then
                            ' Appends happen in memory as each file is found; nothing reaches disk
                            ' until the save below.
                            _processor.AppendDocument(vRuta)
                            nDoc = nDoc + 1
                        Else
                            mensajes.NuevaLinea("No encontrado: " & vRuta)
                            nErr = nErr + 1
                        End If
                    End If
                Next
                ' Any missing path shows the list of missing files and makes the result False, so
                ' documents already appended in memory are not saved.
                If nErr > 0 Then
                    mensajes.ShowDialog()
                    vResultado = False
                Else
                    If nDoc > 0 Then
                        If nDoc = 1 Then
                            Util.DarMensaje("Ok")
                        Else
                            Util.DarMensaje("Ok " & nDoc & " docs.")
                        End If
                        vResultado = True
                    Else
                        Util.DarMensaje("No hay archivos que anexar")
                    End If
                End If
            End If

            ' Saving only on True means a run with missing files, or with no files at all, leaves
            ' the file on disk unchanged.
            If vResultado Then
                _processor.SaveDocument(Archivo)
            End If

            Return vResultado
        Else
            ' rutaDoc is passed on unchanged, so an empty value opens the file chooser inside the
            ' call that made the load.
            If CargarArchivo() Then
                Dim r As Boolean
                Try
                    r = AnexarDocumento(rutaDoc)
                Finally
                    Cerrar()
                End Try
                Return r
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Añade una pagina al final
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function NuevaPagina() As Boolean
        If _conectado Then
            ' Because Conectado is True here, NumeroPaginas reads the count without loading or
            ' closing anything.
            Dim numpag As Integer = NumeroPaginas
            Dim recRef As PdfRectangle
            If numpag = 0 Then
                ' An empty document gets a 21 by 29.7 cm page, converted with the same
                ' __PDF._inch_cm divisor used for the areas.
                recRef = New PdfRectangle(0, 0, 21 / __PDF._inch_cm, 29.7 / __PDF._inch_cm)
            Else
                ' Otherwise the new page copies the CropBox of the last page, so it matches the
                ' page it follows.
                recRef = _processor.Document.Pages(numpag - 1).CropBox
            End If
            _processor.AddNewPage(recRef)
            _processor.SaveDocument(Archivo)
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean
                Try
                    r = NuevaPagina()
                Finally
                    Cerrar()
                End Try
                Return r
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Inserta pagina en la posicion SEGUIDA de "pagina"
    ''' </summary>
    ''' <param name="pagina"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function InsertarPagina(pagina As Integer) As Boolean
        If _conectado Then
            Dim numpag As Integer = NumeroPaginas
            If numpag = 0 Then
                Return NuevaPagina()
            End If
            ' Numbers below 1 are treated as 1, so the page goes after the first page.
            If pagina <= 0 Then
                pagina = 1
            End If
            ' pagina is used here as a 0-based index, so the size comes from the page after the
            ' insertion point, capped at the last page; with 5 pages and pagina 2, index 2 (the
            ' third page) supplies the CropBox.
            Dim recRef As PdfRectangle = _processor.Document.Pages(Math.Min(pagina, numpag - 1)).CropBox
            ' Continuing that example, 2 is less than 5, so the page is inserted at position 3,
            ' right after page 2; with pagina 5 or more it is appended at the end instead.
            If pagina >= numpag Then
                _processor.AddNewPage(recRef)
            Else
                _processor.InsertNewPage(pagina + 1, recRef)
            End If
            _processor.SaveDocument(Archivo)
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean
                Try
                    r = InsertarPagina(pagina)
                Finally
                    Cerrar()
                End Try
                Return r
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Elimina pagina "pagina"
    ''' </summary>
    ''' <param name="pagina"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function EliminarPagina(pagina As Integer) As Boolean
        If _conectado Then
            Dim numpag As Integer = NumeroPaginas
            If numpag = 0 Then
                Return False
            End If
            ' Valid numbers run from 1 to the page count; anything outside that range returns
            ' False without touching the file.
            If pagina <= 0 OrElse pagina > numpag Then
                Return False
            End If
            ' DeletePage receives the 1-based number already range-checked above.
            _processor.DeletePage(pagina)
            _processor.SaveDocument(Archivo)
            Return True
        Else
            If CargarArchivo() Then
                Dim r As Boolean
                Try
                    r = EliminarPagina(pagina)
                Finally
                    Cerrar()
                End Try
                Return r
            Else
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Opens FrmPdfExtraerPaginas as a modal dialog for the given file and coordinates; the result
    ''' is True only when the dialog closes with OK, and then the count of generated documents is
    ''' copied from the form.
    ''' </summary>
    Public Shared Function __WinPantallaExtraerPaginas(Optional archivo As String = "",
                                                       Optional coord As String = "",
                                                       Optional ByRef respNumDocGenerados As Integer = 0) As Boolean
        Try
            ' Reset first, so the caller sees 0 after a cancel or an exception.
            respNumDocGenerados = 0
            Dim f As New FrmPdfExtraerPaginas(archivo, coord)
            If f.ShowDialog() = DialogResult.OK Then
                respNumDocGenerados = f.z_NumeroDocumentosGenerados
                Return True
            End If
            Return False
        Catch ex As Exception
            ' Exceptions are shown through Util.MostrarError and turned into False instead of
            ' being passed on to the caller.
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function
    Public Function WinPantallaExtraerPaginas(Optional coord As String = "",
                                              Optional ByRef respNumDocGenerados As Integer = 0) As Boolean
        ' Passes this instance's path; the dialog gets only the path, not the processor or its
        ' loaded state.
        Return __WinPantallaExtraerPaginas(Archivo, coord, respNumDocGenerados)
    End Function


End Class
End Namespace
