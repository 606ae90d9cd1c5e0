Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions
Imports DevExpress.Office.DigitalSignatures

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
    ''' origen). The signature goes in an incremental update of the file: a signature field whose
    ''' value holds a detached PKCS#7 (CMS) signature, made with the certificate, of every byte
    ''' of the file but the signature itself. False, with the error shown, when it cannot be signed.
    ''' </summary>
    Public Function FirmarDocumento(origen As String, destino As String) As Boolean
        Try
            If Definicion.Certificado = "" Then Throw New InvalidOperationException("No se ha asignado certificado")
            If destino = "" OrElse String.Equals(destino, origen, StringComparison.OrdinalIgnoreCase) Then destino = origen & ".firmado.pdf"
            IO.File.WriteAllBytes(destino, Firmar(IO.File.ReadAllBytes(origen)))
            If Definicion.Destino = "{ReemplazarOriginal}" Then
                IO.File.Copy(destino, origen, True)
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, origen)
            Return False
        End Try
    End Function

    Private Const LongitudFirmaHex As Integer = 16384
    Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

    Private Shared Function Literal(s As String) As String
        Return "(" & If(s, "").Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ")"
    End Function

    ''' <summary>The file with the signature update appended.</summary>
    Friend Function Firmar(original As Byte()) As Byte()
        Dim texto = Latin1.GetString(original)
        Dim sx = Regex.Matches(texto, "startxref\s+(\d+)")
        If sx.Count = 0 Then Throw New IO.InvalidDataException("PDF sin startxref")
        Dim previo = CLng(sx(sx.Count - 1).Groups(1).Value)
        ' The last trailer (or cross-reference stream) names the catalog and the object count.
        Dim cola = texto.Substring(CInt(previo))
        Dim raiz = Regex.Match(cola, "/Root\s+(\d+)\s+(\d+)\s+R")
        Dim tam = Regex.Match(cola, "/Size\s+(\d+)")
        If Not raiz.Success OrElse Not tam.Success Then Throw New IO.InvalidDataException("PDF sin catálogo legible")
        Dim numRaiz = CInt(raiz.Groups(1).Value), gen = raiz.Groups(2).Value, n = CInt(tam.Groups(1).Value)
        Dim cats = Regex.Matches(texto, "(?<![0-9])" & numRaiz & "\s+" & gen & "\s+obj\s*<<(.*?)>>\s*endobj", RegexOptions.Singleline)
        If cats.Count = 0 Then Throw New IO.InvalidDataException("Catálogo del PDF no encontrado")
        Dim cuerpoCat = Regex.Replace(cats(cats.Count - 1).Groups(1).Value, "/AcroForm\s*(<<.*?>>|\d+\s+\d+\s+R)", "", RegexOptions.Singleline)

        Dim numFirma = n, numCampo = n + 1
        Dim reservaRango = "/ByteRange [0 0000000000 0000000000 0000000000]"
        Dim inv = Globalization.CultureInfo.InvariantCulture
        Dim sb As New StringBuilder(vbLf)
        Dim posiciones As New SortedDictionary(Of Integer, Long)
        Dim pos = Function() CLng(original.Length + sb.Length)
        posiciones(numFirma) = pos()
        sb.Append(numFirma & " 0 obj" & vbLf & "<< /Type /Sig /Filter /Adobe.PPKLite /SubFilter " &
                  If(Definicion.Metodo = __PdfSignSetup.MetodosFirma.ETSI_CAdES_detached, "/ETSI.CAdES.detached", "/adbe.pkcs7.detached") & " " & reservaRango &
                  " /Contents <" & New String("0"c, LongitudFirmaHex) & "> /M " & Literal("D:" & Now.ToString("yyyyMMddHHmmss")) &
                  " /Reason " & Literal(Definicion.Razon) & " /ContactInfo " & Literal(Definicion.Contacto) & " /Location " & Literal(Definicion.Ubicacion) & " >>" & vbLf & "endobj" & vbLf)
        posiciones(numCampo) = pos()
        sb.Append(numCampo & " 0 obj" & vbLf & "<< /Type /Annot /Subtype /Widget /FT /Sig /F 132 /T (Firma1) /Rect [" &
                  String.Join(" ", {Definicion.X, Definicion.Y, Definicion.X + Definicion.Ancho, Definicion.Y + Definicion.Alto}.Select(Function(v) v.ToString(inv))) &
                  "] /V " & numFirma & " 0 R >>" & vbLf & "endobj" & vbLf)
        posiciones(numRaiz) = pos()
        sb.Append(numRaiz & " " & gen & " obj" & vbLf & "<<" & cuerpoCat & " /AcroForm << /Fields [" & numCampo & " 0 R] /SigFlags 3 >> >>" & vbLf & "endobj" & vbLf)
        Dim xref = pos()
        sb.Append("xref" & vbLf)
        For Each kv In posiciones
            sb.Append(kv.Key & " 1" & vbLf & kv.Value.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        sb.Append("trailer" & vbLf & "<< /Size " & (n + 2) & " /Root " & numRaiz & " " & gen & " R /Prev " & previo & " >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)

        Dim todo = original.Concat(Latin1.GetBytes(sb.ToString)).ToArray
        Dim completo = Latin1.GetString(todo)
        Dim contenido = completo.IndexOf("/Contents <", CInt(posiciones(numFirma)), StringComparison.Ordinal) + "/Contents ".Length
        Dim tras = contenido + LongitudFirmaHex + 2
        Dim rango = "/ByteRange [0 " & contenido.ToString("0000000000") & " " & tras.ToString("0000000000") & " " & (todo.Length - tras).ToString("0000000000") & "]"
        Latin1.GetBytes(rango).CopyTo(todo, completo.IndexOf(reservaRango, CInt(posiciones(numFirma)), StringComparison.Ordinal))
        Dim firmado = todo.Take(contenido).Concat(todo.Skip(tras)).ToArray
        Dim hex = String.Concat(FirmaCms(firmado).Select(Function(b) b.ToString("X2")))
        If hex.Length > LongitudFirmaHex Then Throw New InvalidOperationException("Firma demasiado grande")
        Latin1.GetBytes(hex).CopyTo(todo, contenido + 1)
        Return todo
    End Function

    ''' <summary>Detached CMS signature of the data with the certificate and hash of the definition.</summary>
    Private Function FirmaCms(datos As Byte()) As Byte()
        Dim cert As New X509Certificate2(Definicion.Certificado, Definicion.Password, X509KeyStorageFlags.Exportable)
        Dim cms As New SignedCms(New ContentInfo(datos), True)
        Dim firmante As New CmsSigner(SubjectIdentifierType.IssuerAndSerialNumber, cert)
        Dim oid As String
        Select Case Definicion.Hash
            Case HashAlgorithmType.SHA1 : oid = "1.3.14.3.2.26"
            Case HashAlgorithmType.SHA384 : oid = "2.16.840.1.101.3.4.2.2"
            Case HashAlgorithmType.SHA512 : oid = "2.16.840.1.101.3.4.2.3"
            Case Else : oid = "2.16.840.1.101.3.4.2.1"
        End Select
        firmante.DigestAlgorithm = New Oid(oid)
        firmante.SignedAttributes.Add(New Pkcs9SigningTime(Now))
        cms.ComputeSignature(firmante, True)
        Return cms.Encode
    End Function
End Class
End Namespace
