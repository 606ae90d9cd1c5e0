' Dialog window that splits one PDF into single-page files; the work is done by the shared
' Extraer, which can also be called without the window. For each page Extraer picks a file name,
' makes it unique in the folder and saves a copy holding only that page. BProcesar checks the
' input, runs Extraer, stores the count in z_NumeroDocumentosGenerados and closes with OK; Cerrar
' closes with Cancel.
Imports WF = System.Windows.Forms

Namespace SW
''' <summary>
''' Splits a PDF into one file per page, in a destination folder. Each file is named after the
''' text found on its page inside the area of coordenadas ("x1;y1;x2;y2" in cm), or after the
''' original name and page number when there is no area or no text there.
''' </summary>
Public Class FrmPdfExtraerPaginas
    Inherits WF.Form

    Friend ReadOnly TArchivo As New WF.TextBox With {.Dock = WF.DockStyle.Fill}
    Friend ReadOnly TCoordenadas As New WF.TextBox With {.Dock = WF.DockStyle.Fill}
    Friend ReadOnly TCarpeta As New WF.TextBox With {.Dock = WF.DockStyle.Fill}
    Friend ReadOnly LInfo As New WF.Label With {.Dock = WF.DockStyle.Bottom, .Height = 22}
    Private WithEvents BArchivo As New WF.Button With {.Text = "..."}
    Private WithEvents BProcesar As New WF.Button With {.Text = "Extraer"}
    ''' <summary>
    ''' Its Cancel result, together with CancelButton, closes a modal window on a click or on Esc.
    ''' </summary>
    Private ReadOnly BCancelar As New WF.Button With {.Text = "Cerrar", .DialogResult = WF.DialogResult.Cancel}

    ''' <summary>
    ''' Set only after an extraction that ends without error, for the caller to read once the dialog
    ''' returns OK.
    ''' </summary>
    Public Property z_NumeroDocumentosGenerados As Integer

    Public Sub New(Optional archivo As String = "", Optional coordenadas As String = "")
        Dim t As New WF.TableLayoutPanel With {.Dock = WF.DockStyle.Fill, .ColumnCount = 3}
        t.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Absolute, 110))
        t.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Percent, 100))
        t.ColumnStyles.Add(New WF.ColumnStyle(WF.SizeType.Absolute, 40))
        t.Controls.Add(New WF.Label With {.Text = "Archivo PDF:", .AutoSize = True})
        t.Controls.Add(TArchivo)
        t.Controls.Add(BArchivo)
        t.Controls.Add(New WF.Label With {.Text = "Zona del nombre (cm):", .AutoSize = True})
        t.Controls.Add(TCoordenadas)
        ' Empty filler for the third column, so the destination label starts a new row of the
        ' three-column table.
        t.Controls.Add(New WF.Label)
        t.Controls.Add(New WF.Label With {.Text = "Carpeta destino:", .AutoSize = True})
        t.Controls.Add(TCarpeta)
        Dim botones As New WF.FlowLayoutPanel With {.Dock = WF.DockStyle.Bottom, .Height = 36, .FlowDirection = WF.FlowDirection.RightToLeft}
        botones.Controls.AddRange({BCancelar, BProcesar})
        Controls.Add(t)
        Controls.Add(LInfo)
        Controls.Add(botones)
        CancelButton = BCancelar
        StartPosition = WF.FormStartPosition.CenterScreen
        ClientSize = New Size(560, 170)
        Text = "Extraer páginas"
        TArchivo.Text = archivo
        TCoordenadas.Text = coordenadas
        If archivo <> "" Then TCarpeta.Text = IO.Path.GetDirectoryName(archivo)
    End Sub

    Private Sub BArchivo_Click(sender As Object, e As EventArgs) Handles BArchivo.Click
        Dim a = Util.FormAbrirArchivo("PDF a dividir", TArchivo.Text, "PDF|*.pdf")
        If a <> "" Then
            TArchivo.Text = a
            ' A destination folder already typed is kept.
            If TCarpeta.Text = "" Then TCarpeta.Text = IO.Path.GetDirectoryName(a)
        End If
    End Sub

    ''' <summary>Writes one PDF per page of archivo into carpeta; returns how many were written.</summary>
    Public Shared Function Extraer(archivo As String, coordenadas As String, carpeta As String) As Integer
        Dim n As Integer = 0
        Dim total As Integer
        Dim base = IO.Path.GetFileNameWithoutExtension(archivo)
        Using origen As New DevExpress.Pdf.PdfDocumentProcessor
            origen.LoadDocument(archivo)
            total = origen.Document.Pages.Count
            For pagina As Integer = 1 To total
                Dim nombre As String = ""
                If coordenadas.Trim <> "" Then
                    Dim area = __PdfProcessor.__PdfDocArea(pagina, coordenadas)
                    nombre = __PdfProcessor.__ExtraerTexto(origen, area).Trim
                End If
                ' With no area or no text in it, the name is the base name plus the page in three
                ' digits: page 7 of factura.pdf gives factura_007.
                If nombre = "" Then nombre = base & "_" & pagina.ToString("000")
                For Each c In IO.Path.GetInvalidFileNameChars
                    nombre = nombre.Replace(c, "_"c)
                Next
                Dim destino = IO.Path.Combine(carpeta, nombre & ".pdf")
                Dim k As Integer = 1
                ' A name already taken, by an earlier page with the same text or by a file already
                ' there, gets _2, _3 and so on, so nothing is overwritten.
                While IO.File.Exists(destino)
                    k += 1
                    destino = IO.Path.Combine(carpeta, nombre & "_" & k & ".pdf")
                End While
                Using parte As New DevExpress.Pdf.PdfDocumentProcessor
                    ' Each page starts from a fresh load of the whole source; pages are deleted
                    ' from the last down so the numbers of those still to delete do not shift.
                    parte.LoadDocument(archivo)
                    For p As Integer = total To 1 Step -1
                        If p <> pagina Then parte.DeletePage(p)
                    Next
                    parte.SaveDocument(destino)
                End Using
                n += 1
            Next
        End Using
        Return n
    End Function

    Private Sub BProcesar_Click(sender As Object, e As EventArgs) Handles BProcesar.Click
        Try
            If Not IO.File.Exists(TArchivo.Text) Then
                LInfo.Text = "Archivo no encontrado"
                Return
            End If
            If TCarpeta.Text = "" Then TCarpeta.Text = IO.Path.GetDirectoryName(TArchivo.Text)
            ' The folder is created when missing, before Extraer writes into it.
            If Not IO.Directory.Exists(TCarpeta.Text) Then IO.Directory.CreateDirectory(TCarpeta.Text)
            Cursor = WF.Cursors.WaitCursor
            z_NumeroDocumentosGenerados = Extraer(TArchivo.Text, TCoordenadas.Text, TCarpeta.Text)
            ' Setting DialogResult closes a modal window; an exception skips this, so the window
            ' stays open with the error shown.
            DialogResult = WF.DialogResult.OK
        Catch ex As Exception
            Util.MostrarError(ex, TArchivo.Text)
        Finally
            Cursor = WF.Cursors.Default
        End Try
    End Sub
End Class
End Namespace
