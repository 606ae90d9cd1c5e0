' Holds a program-wide printer name and builds printer settings from it for the print dialog, the
' printer combo and table printing. Predeterminada is the shared state: NuevosAjustes turns it
' into a PrinterSettings, and Mostrar, RellenaCombo and ImprimirTabla use that when they are given
' no settings. Lista.Imprimir_DT turns a DataTable into rows of text and column widths, then hands
' them to ImprimirTabla, which lays out the pages and shows them in a print preview.
Imports System.Drawing.Printing
Imports WF = System.Windows.Forms

Namespace SW
''' <summary>Printers: the print dialog, the printer used by default, and printing simple tables.</summary>
Public Class Impresora

    ''' <summary>Printer that this program's prints use when none is chosen ("" = the system's default).</summary>
    Public Shared Property Predeterminada As String = ""

    ''' <summary>Shows the print dialog on the settings given (changes stay in them).</summary>
    Public Shared Function Mostrar(Optional ajustes As PrinterSettings = Nothing) As WF.DialogResult
        Try
            Using d As New WF.PrintDialog
                d.UseEXDialog = True
                ' Without caller settings, a fresh object from NuevosAjustes is used, so the
                ' choices made in the dialog reach nobody; pass ajustes to keep them.
                d.PrinterSettings = If(ajustes, NuevosAjustes())
                Return d.ShowDialog
            End Using
        Catch ex As Exception
            ' A failure while opening the dialog is shown to the user and reported as Cancel, so
            ' callers handle it like a dismissed dialog.
            Util.MostrarError(ex)
            Return WF.DialogResult.Cancel
        End Try
    End Function

    Friend Shared Function NuevosAjustes() As PrinterSettings
        Dim ps As New PrinterSettings
        ' An empty Predeterminada leaves PrinterName as the framework sets it, the system's
        ' default printer.
        If Predeterminada <> "" Then ps.PrinterName = Predeterminada
        Return ps
    End Function

    ''' <summary>
    ''' Makes the printer the one this program prints on by default. False when no installed
    ''' printer has that name.
    ''' </summary>
    Public Shared Function EstablecerPredeterminada(nombre As String) As Boolean
        If String.IsNullOrEmpty(nombre) Then Return False
        For Each p As String In PrinterSettings.InstalledPrinters
            If String.Equals(p, nombre, StringComparison.OrdinalIgnoreCase) Then
                ' The match ignores case, but the installed spelling is what gets stored, so exact
                ' comparisons such as RellenaCombo's IndexOf still find it.
                Predeterminada = p
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>Fills the combo with the installed printers, choosing the default one when asked.</summary>
    Public Shared Function RellenaCombo(combo As WF.ComboBox, Optional seleccionarPredeterminada As Boolean = True) As Boolean
        combo.Items.Clear()
        For Each p As String In PrinterSettings.InstalledPrinters
            combo.Items.Add(p)
        Next
        If seleccionarPredeterminada Then
            Dim def = NuevosAjustes().PrinterName
            ' IndexOf needs the exact name; when it is missing, nothing is selected, since the
            ' list was just cleared.
            Dim i = combo.Items.IndexOf(def)
            If i >= 0 Then combo.SelectedIndex = i
        End If
        Return combo.Items.Count > 0
    End Function

    ''' <summary>
    ''' Prints rows of text (the first row is the header) in columns of the widths given,
    ''' scaled to the page, with title, subtitle and footer and page numbers, after a preview.
    ''' </summary>
    Friend Shared Function ImprimirTabla(filas As List(Of String()), anchos As Integer(), titulo As String, subtitulo As String, pie As String,
                                         fuente As Font, Optional ajustes As PrinterSettings = Nothing) As Boolean
        Dim doc As New PrintDocument
        doc.DocumentName = If(titulo = "", "Lista", titulo)
        If ajustes IsNot Nothing Then doc.PrinterSettings = ajustes Else doc.PrinterSettings = NuevosAjustes()
        ' siguiente is the next data row to print and starts at 1 because row 0 is the header;
        ' both counters sit outside the handlers so they carry over from one page to the next.
        Dim siguiente As Integer = 1
        Dim pagina As Integer = 0
        AddHandler doc.BeginPrint, Sub(s, e)
                                       ' Reset on each print run, so printing again from the
                                       ' preview starts at the first row and at page 1, not where
                                       ' the preview stopped.
                                       siguiente = 1
                                       pagina = 0
                                   End Sub
        AddHandler doc.PrintPage, Sub(s, e)
                                      pagina += 1
                                      Dim g = e.Graphics
                                      Dim m = e.MarginBounds
                                      Dim total = Math.Max(1, anchos.Sum)
                                      ' Widths are relative: each is scaled by the margin width
                                      ' over their sum. With a margin 650 wide and widths 10, 20
                                      ' and 35, k is 10 and the last column gets 350. Max(1, ...)
                                      ' keeps an all-zero width list from dividing by zero.
                                      Dim k As Single = CSng(m.Width / total)
                                      Dim y As Single = m.Top
                                      Using ft As New Font(fuente.FontFamily, fuente.Size + 4, FontStyle.Bold), fb As New Font(fuente, FontStyle.Bold)
                                          If titulo <> "" Then g.DrawString(titulo, ft, Brushes.Black, m.Left, y) : y += ft.GetHeight(g)
                                          If subtitulo <> "" Then g.DrawString(subtitulo, fuente, Brushes.Black, m.Left, y) : y += fuente.GetHeight(g)
                                          y += 4
                                          Dim dibujar = Sub(fila As String(), f As Font)
                                                            Dim x As Single = m.Left
                                                            For i As Integer = 0 To Math.Min(fila.Length, anchos.Length) - 1
                                                                Dim r As New RectangleF(x, y, anchos(i) * k, f.GetHeight(g))
                                                                g.DrawString(fila(i), f, Brushes.Black, r, New StringFormat(StringFormatFlags.NoWrap) With {.Trimming = StringTrimming.EllipsisCharacter})
                                                                x += anchos(i) * k
                                                            Next
                                                            y += f.GetHeight(g)
                                                        End Sub
                                          ' The header row is drawn in bold at the top of every
                                          ' page, then underlined.
                                          If filas.Count > 0 Then dibujar(filas(0), fb)
                                          g.DrawLine(Pens.Black, m.Left, y, m.Right, y)
                                          ' Rows are added while one more still fits above the
                                          ' one-line space kept for the footer.
                                          While siguiente < filas.Count AndAlso y + fuente.GetHeight(g) < m.Bottom - fuente.GetHeight(g)
                                              dibujar(filas(siguiente), fuente)
                                              siguiente += 1
                                          End While
                                          Dim textoPie = If(pie = "", "", pie & "   ") & "Página " & pagina
                                          g.DrawString(textoPie, fuente, Brushes.Black, m.Left, m.Bottom - fuente.GetHeight(g))
                                      End Using
                                      ' More pages are requested while data rows remain; titles
                                      ' and header repeat on each of them.
                                      e.HasMorePages = siguiente < filas.Count
                                  End Sub
        Using v As New WF.PrintPreviewDialog
            v.Document = doc
            v.ShowDialog()
        End Using
        ' True once the preview closes, whether or not anything was printed.
        Return True
    End Function

    ''' <summary>A printed list of a table's rows with up to three title lines.</summary>
    Public Class Lista
        Public Function Imprimir_DT(dt As DataTable, Optional titulo1 As String = "", Optional titulo2 As String = "", Optional titulo3 As String = "",
                                    Optional ajustes As PrinterSettings = Nothing) As Boolean
            Try
                If dt Is Nothing Then Return False
                Dim filas As New List(Of String())
                filas.Add(dt.Columns.Cast(Of DataColumn).Select(Function(c) c.Caption).ToArray)
                For Each r As DataRow In dt.Rows
                    ' Each cell becomes text through FormatearValor with an empty format.
                    filas.Add(r.ItemArray.Select(Function(v) Form.Control.LV.FormatearValor(v, "")).ToArray)
                Next
                ' A column's width is the character length of its longest text, header included,
                ' kept between 6 and 40: a column whose longest value has 55 characters gets 40,
                ' one with 3 gets 6.
                Dim anchos = dt.Columns.Cast(Of DataColumn).Select(Function(c) Math.Max(6, Math.Min(40, filas.Max(Function(f) If(c.Ordinal < f.Length, f(c.Ordinal).Length, 0))))).ToArray
                ' Only non-empty second and third titles form the subtitle, joined by a dash.
                Dim subtitulo = String.Join(" - ", {titulo2, titulo3}.Where(Function(t) t <> ""))
                Return ImprimirTabla(filas, anchos, titulo1, subtitulo, "", New Font("Arial", 8), ajustes)
            Catch ex As Exception
                Util.MostrarError(ex)
                Return False
            End Try
        End Function
    End Class
End Class
End Namespace
