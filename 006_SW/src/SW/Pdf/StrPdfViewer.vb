Imports WF = System.Windows.Forms

Namespace SW
''' <summary>
''' A PDF viewer control (DevExpress PdfViewer filling it) that knows the file it shows and
''' raises DocumentoFirmado when the document is signed through it.
''' </summary>
Public Class StrPdfViewer
    Inherits WF.UserControl

    Public ReadOnly Property PdfViewer As DevExpress.XtraPdfViewer.PdfViewer

    ''' <summary>The signed copy replaces or accompanies the original; f describes the signature.</summary>
    Public Event DocumentoFirmado(pdfOrigen As String, pdfFirmado As String, f As __PDF.DefinicionFirmas)

    Public Sub New()
        PdfViewer = New DevExpress.XtraPdfViewer.PdfViewer With {.Dock = WF.DockStyle.Fill}
        Controls.Add(PdfViewer)
    End Sub

    ''' <summary>Path of the document loaded ("" when none).</summary>
    Public ReadOnly Property Archivo As String
        Get
            Return If(PdfViewer.DocumentFilePath, "")
        End Get
    End Property

    ''' <summary>Signs the document shown with the definition of pdf and shows the signed copy.</summary>
    Public Function FirmarDocumento(pdf As __PDF, Optional destino As String = "") As Boolean
        Dim origen = Archivo
        If origen = "" OrElse pdf Is Nothing Then Return False
        If destino = "" Then destino = IO.Path.Combine(IO.Path.GetDirectoryName(origen), IO.Path.GetFileNameWithoutExtension(origen) & "_firmado.pdf")
        PdfViewer.CloseDocument()
        Dim ok = pdf.FirmarDocumento(origen, destino)
        Dim mostrado = If(ok AndAlso IO.File.Exists(destino), destino, origen)
        PdfViewer.LoadDocument(mostrado)
        If ok Then RaiseEvent DocumentoFirmado(origen, mostrado, pdf.Definicion)
        Return ok
    End Function
End Class

''' <summary>A window that shows a PDF file.</summary>
Public Class __VisorPDF
    Inherits WF.Form

    Public Enum Acciones
        Ver
        Editar
        Firmar
    End Enum

    Public Enum TipoMenus
        Ninguno
        AppWord
    End Enum

    Public ReadOnly Property Visor As New StrPdfViewer With {.Dock = WF.DockStyle.Fill}

    ''' <summary>An empty viewer; a file is chosen when it is shown.</summary>
    Public Sub New()
        Me.New("", Acciones.Ver, Nothing, TipoMenus.AppWord, "", Nothing)
    End Sub

    Public Sub New(archivo As String, Optional accion As Acciones = Acciones.Ver, Optional padreMdi As WF.Form = Nothing,
                   Optional menus As TipoMenus = TipoMenus.AppWord, Optional titulo As String = "", Optional pdf As __PDF = Nothing)
        Controls.Add(Visor)
        Size = New Size(800, 900)
        StartPosition = WF.FormStartPosition.CenterScreen
        If menus <> TipoMenus.Ninguno Then
            Dim barra As New WF.MenuStrip
            Dim mArchivo As New WF.ToolStripMenuItem("Archivo")
            mArchivo.DropDownItems.Add("Abrir...", Nothing, Sub(s, e)
                                                               Dim a = Util.FormAbrirArchivo("Abrir PDF", "", "PDF|*.pdf")
                                                               If a <> "" Then Abrir(a)
                                                           End Sub)
            mArchivo.DropDownItems.Add("Cerrar", Nothing, Sub(s, e) Close())
            barra.Items.Add(mArchivo)
            If pdf IsNot Nothing Then barra.Items.Add("Firmar", Nothing, Sub(s, e) Visor.FirmarDocumento(pdf))
            Controls.Add(barra)
            MainMenuStrip = barra
        End If
        If padreMdi IsNot Nothing AndAlso padreMdi.IsMdiContainer Then MdiParent = padreMdi
        Text = If(titulo = "" OrElse titulo = "{STR}", "Visor PDF", titulo)
        If archivo <> "" Then Abrir(archivo)
        If accion = Acciones.Firmar AndAlso pdf IsNot Nothing AndAlso archivo <> "" Then Visor.FirmarDocumento(pdf)
    End Sub

    Public Function Abrir(archivo As String) As Boolean
        Try
            Visor.PdfViewer.LoadDocument(archivo)
            Text = IO.Path.GetFileName(archivo) & " - Visor PDF"
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, archivo)
            Return False
        End Try
    End Function
End Class
End Namespace
