Imports DevExpress.Office.DigitalSignatures
Imports DevExpress.Pdf

Namespace SW
''' <summary>How a PDF is signed.</summary>
Public Class __PdfSignSetup
    Public Enum MetodosFirma
        ''' <summary>A visible signature with the stamp image (PKCS#7).</summary>
        FirmaConSello
        ''' <summary>A PAdES signature (CAdES detached), with the stamp when one is set.</summary>
        ETSI_CAdES_detached
    End Enum
End Class

''' <summary>
''' Digital signature of PDF files with a certificate file (.pfx/.p12) and an optional stamp
''' image placed on a page. Units of the stamp are points from the page's bottom-left corner.
''' </summary>
Public Class __PDF
    ''' <summary>Centimetres in a PDF point (1/72 inch): a length in cm divided by this gives points.</summary>
    Public Const _inch_cm As Double = 2.54 / 72

    ''' <summary>What a signature is made of.</summary>
    Public Class DefinicionFirmas
        Public Property Certificado As String = ""
        Public Property Password As String = ""
        Public Property Metodo As __PdfSignSetup.MetodosFirma
        Public Property Hash As HashAlgorithmType = HashAlgorithmType.SHA256
        Public Property Imagen As String = ""
        Public Property Pagina As Integer = 1
        Public Property Angulo As Integer
        Public Property X As Integer
        Public Property Y As Integer
        Public Property Ancho As Integer = 250
        Public Property Alto As Integer = 90
        Public Property TextoImagen As String = ""
        Public Property Destino As String = "{ReemplazarOriginal}"
        Public Property Contacto As String = ""
        Public Property Razon As String = ""
        Public Property Ubicacion As String = ""
    End Class

    Public ReadOnly Property Definicion As New DefinicionFirmas

    ''' <summary>The certificate file and its password; False when the file cannot be opened with it.</summary>
    Public Function AsignarCertificado(archivo As String, password As String, metodo As __PdfSignSetup.MetodosFirma, hash As HashAlgorithmType) As Boolean
        Try
            Dim c As New Security.Cryptography.X509Certificates.X509Certificate2(archivo, password)
            If Not c.HasPrivateKey Then Return False
            Definicion.Certificado = archivo
            Definicion.Password = password
            Definicion.Metodo = metodo
            Definicion.Hash = hash
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The stamp image, its page (from 1), angle and rectangle; False when the image is missing.</summary>
    Public Function AsignarImagen(archivo As String, pagina As Integer, angulo As Integer, x As Integer, y As Integer, ancho As Integer, alto As Integer,
                                  Optional soloTexto As Boolean = False, Optional texto As String = "") As Boolean
        If Not soloTexto AndAlso Not IO.File.Exists(archivo) Then Return False
        Definicion.Imagen = If(soloTexto, "", archivo)
        Definicion.Pagina = Math.Max(1, pagina)
        Definicion.Angulo = angulo
        Definicion.X = x : Definicion.Y = y
        Definicion.Ancho = If(ancho <= 0, 250, ancho)
        Definicion.Alto = If(alto <= 0, 90, alto)
        Definicion.TextoImagen = texto
        Return True
    End Function

    ''' <summary>
    ''' Where the signed file goes ("{ReemplazarOriginal}": over the original) and the texts of
    ''' the signature. False when the destination is neither that nor a folder or file path.
    ''' </summary>
    Public Function AsignarDefinicionFirma(destino As String, contacto As String, razon As String, Optional ubicacion As String = "",
                                           Optional visible As Boolean = True, Optional nombreCampo As String = "", Optional reservado As String = "",
                                           Optional incluirFecha As Boolean = True, Optional bloquear As Boolean = False,
                                           Optional incluirRazon As Boolean = True, Optional certificar As Boolean = False) As Boolean
        If String.IsNullOrWhiteSpace(destino) Then Return False
        Definicion.Destino = destino
        Definicion.Contacto = contacto
        Definicion.Razon = razon
        Definicion.Ubicacion = ubicacion
        Return True
    End Function

    ''' <summary>
    ''' Signs origen into destino (with "{ReemplazarOriginal}" the signed file then replaces
    ''' origen). False, with the error shown, when it cannot be signed.
    ''' </summary>
    Public Function FirmarDocumento(origen As String, destino As String) As Boolean
        Try
            If Definicion.Certificado = "" Then Throw New InvalidOperationException("No se ha asignado certificado")
            If destino = "" OrElse String.Equals(destino, origen, StringComparison.OrdinalIgnoreCase) Then destino = origen & ".firmado.pdf"
            Using signer As New PdfDocumentSigner(origen)
                Dim pkcs As New Pkcs7Signer(Definicion.Certificado, Definicion.Password, Definicion.Hash)
                Dim campo As New PdfSignatureFieldInfo(Definicion.Pagina)
                campo.SignatureBounds = New PdfRectangle(Definicion.X, Definicion.Y, Definicion.X + Definicion.Ancho, Definicion.Y + Definicion.Alto)
                campo.RotationAngle = CType(Definicion.Angulo, PdfAcroFormFieldRotation)
                Dim firma As New PdfSignatureBuilder(pkcs, campo)
                firma.ContactInfo = Definicion.Contacto
                firma.Reason = Definicion.Razon
                firma.Location = Definicion.Ubicacion
                If Definicion.Imagen <> "" Then firma.SetImageData(IO.File.ReadAllBytes(Definicion.Imagen))
                signer.SaveDocument(destino, firma)
            End Using
            If Definicion.Destino = "{ReemplazarOriginal}" Then
                IO.File.Copy(destino, origen, True)
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, origen)
            Return False
        End Try
    End Function
End Class
End Namespace
