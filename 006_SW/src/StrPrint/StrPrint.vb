Imports System.Drawing.Printing
Imports WF = System.Windows.Forms

Namespace StrPrint
Public Class DialogPrint
    Public Enum eConBorde
        NO
        SI
    End Enum
End Class

''' <summary>
''' A simple page document. Items of type "T" form the page header, repeated on every page
''' (at x, y millimetres when given, otherwise one under another from the top); items of type
''' "N" are body lines that flow from Ymm_Minima down and go on to new pages. Lines added after
''' NuevoObjeto form a block that is not split across pages. IniciaImpresion prints to the
''' printer, the preview or a text window, as chosen with the Iniciar... methods.
''' </summary>
Public Class StrPrint
    Private Enum Salidas
        Impresora
        VistaPrevia
        Editor
    End Enum

    Private Class Elemento
        Public Tipo As String
        Public Texto As String
        Public Fuente As Font
        Public X As Single = -1
        Public Y As Single = -1
        Public Ancho As Single
        Public Alto As Single
        Public EsRectangulo As Boolean
        Public Borde As Boolean
        Public Bloque As Integer
    End Class

    Private ReadOnly _elementos As New List(Of Elemento)
    Private _salida As Salidas = Salidas.Impresora
    Private _ajustes As PrinterSettings
    Private _bloque As Integer
    ''' <summary>Where the body starts on each page, in millimetres from the top edge.</summary>
    Public Property Ymm_Minima As Single = 0
    Public Property FuenteDefecto As Font = New Font("Courier New", 9)

    Public Sub IniciarImpresora(Optional ajustes As PrinterSettings = Nothing)
        _salida = Salidas.Impresora
        _ajustes = ajustes
    End Sub

    Public Sub IniciarVistaPrevia(Optional ajustes As PrinterSettings = Nothing)
        _salida = Salidas.VistaPrevia
        _ajustes = ajustes
    End Sub

    ''' <summary>The document goes to a text window instead of paper.</summary>
    Public Sub IniciarStrEditor()
        _salida = Salidas.Editor
    End Sub

    ''' <summary>Starts a block: the lines that follow stay on one page.</summary>
    Public Sub NuevoObjeto(tipo As String, Optional clase As String = "")
        _bloque += 1
    End Sub

    Private Sub Agregar(e As Elemento)
        e.Tipo = If(e.Tipo, "N").ToUpper
        e.Bloque = _bloque
        _elementos.Add(e)
    End Sub

    ''' <summary>A line of text in the header ("T") or the body ("N").</summary>
    Public Sub DibujaTexto(tipo As String, texto As String, Optional fuente As Font = Nothing)
        Agregar(New Elemento With {.Tipo = tipo, .Texto = texto, .Fuente = fuente})
    End Sub

    ''' <summary>A line of text; sangria is a left indent in millimetres.</summary>
    Public Sub DibujaTexto(tipo As String, texto As String, fuente As Font, sangria As Single, Optional formato As StringFormat = Nothing, Optional angulo As Single = 0)
        Agregar(New Elemento With {.Tipo = tipo, .Texto = texto, .Fuente = fuente, .X = If(sangria > 0, sangria, -1)})
    End Sub

    ''' <summary>A text at x, y millimetres from the page's top-left corner.</summary>
    Public Sub DibujaTexto(tipo As String, texto As String, x As Single, y As Single, Optional fuente As Font = Nothing)
        Agregar(New Elemento With {.Tipo = tipo, .Texto = texto, .Fuente = fuente, .X = x, .Y = y})
    End Sub

    Public Sub DibujaRectanguloR(tipo As String, x As Single, y As Single, ancho As Single, alto As Single, Optional borde As DialogPrint.eConBorde = DialogPrint.eConBorde.SI)
        Agregar(New Elemento With {.Tipo = tipo, .X = x, .Y = y, .Ancho = ancho, .Alto = alto, .EsRectangulo = True, .Borde = borde = DialogPrint.eConBorde.SI})
    End Sub

    ''' <summary>The whole document as text, header first.</summary>
    Public Function Texto() As String
        Dim ordenados = _elementos.Where(Function(e) Not e.EsRectangulo).OrderBy(Function(e) If(e.Tipo = "T", 0, 1))
        Return String.Join(vbCrLf, ordenados.Select(Function(e) e.Texto))
    End Function

    ''' <summary>Prints (or previews, or shows as text) what was added. False, with the reason in mensajeError, on failure.</summary>
    Public Function IniciaImpresion(Optional ByRef mensajeError As String = "") As Boolean
        Try
            If _salida = Salidas.Editor Then
                Dim f As New WF.Form With {.Text = "Impresión", .Size = New Size(800, 600), .StartPosition = WF.FormStartPosition.CenterScreen}
                f.Controls.Add(New WF.TextBox With {.Multiline = True, .ScrollBars = WF.ScrollBars.Both, .WordWrap = False, .Dock = WF.DockStyle.Fill,
                                                    .Font = New Font(FontFamily.GenericMonospace, 9), .Text = Texto()})
                f.Show()
                Return True
            End If
            Dim doc As New PrintDocument
            If _ajustes IsNot Nothing Then doc.PrinterSettings = _ajustes Else doc.PrinterSettings = SW.Impresora.NuevosAjustes()
            Dim cuerpo = _elementos.Where(Function(e) e.Tipo <> "T").ToList
            Dim siguiente As Integer = 0
            AddHandler doc.BeginPrint, Sub(s, e) siguiente = 0
            AddHandler doc.PrintPage, Sub(s, e) siguiente = DibujarPagina(e, cuerpo, siguiente)
            If _salida = Salidas.VistaPrevia Then
                Using v As New WF.PrintPreviewDialog With {.Document = doc}
                    v.ShowDialog()
                End Using
            Else
                doc.Print()
            End If
            Return True
        Catch ex As Exception
            mensajeError = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>Draws the header and the body lines that fit from indice; returns the next line to draw.</summary>
    Private Function DibujarPagina(e As PrintPageEventArgs, cuerpo As List(Of Elemento), indice As Integer) As Integer
        Dim g = e.Graphics
        g.PageUnit = GraphicsUnit.Millimeter
        Dim margen As Single = 10
        Dim alto As Single = e.PageBounds.Height * 25.4F / 100 - margen
        Dim y As Single = margen
        For Each el In _elementos.Where(Function(x) x.Tipo = "T")
            Dim f = If(el.Fuente, FuenteDefecto)
            If el.EsRectangulo Then
                If el.Borde Then g.DrawRectangle(Pens.Black, el.X, el.Y, el.Ancho, el.Alto)
            ElseIf el.Y >= 0 Then
                g.DrawString(el.Texto, f, Brushes.Black, Math.Max(0, el.X), el.Y)
            Else
                g.DrawString(el.Texto, f, Brushes.Black, If(el.X > 0, el.X, margen), y)
                y += f.GetHeight(g)
            End If
        Next
        y = Math.Max(y, If(Ymm_Minima > 0, Ymm_Minima, margen))
        Dim i = indice
        While i < cuerpo.Count
            ' A block is moved whole to the next page when it does not fit and is not the page's first.
            Dim finBloque = i
            Dim altoBloque As Single = 0
            While finBloque < cuerpo.Count AndAlso (finBloque = i OrElse (cuerpo(finBloque).Bloque = cuerpo(i).Bloque AndAlso cuerpo(i).Bloque > 0))
                altoBloque += If(cuerpo(finBloque).Fuente, FuenteDefecto).GetHeight(g)
                finBloque += 1
            End While
            If y + altoBloque > alto AndAlso i > indice Then Exit While
            For k As Integer = i To finBloque - 1
                Dim el = cuerpo(k)
                Dim f = If(el.Fuente, FuenteDefecto)
                If el.EsRectangulo Then
                    If el.Borde Then g.DrawRectangle(Pens.Black, el.X, y, el.Ancho, el.Alto)
                    y += el.Alto
                Else
                    g.DrawString(el.Texto, f, Brushes.Black, If(el.X > 0, el.X, margen), y)
                    y += f.GetHeight(g)
                End If
            Next
            i = finBloque
        End While
        e.HasMorePages = i < cuerpo.Count
        Return i
    End Function
End Class
End Namespace
