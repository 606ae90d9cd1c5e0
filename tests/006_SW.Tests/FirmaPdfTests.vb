' Builds tiny PDFs byte by byte and uses them to test SW's PDF code: __PdfProcessor inserting a
' page and letting go of its file, and __PDF signing a file with a PKCS#12 certificate. PdfMinimo
' and PdfDePaginas write each object, record its byte offset, and then emit an xref table and
' trailer that point at those offsets, so the library can parse the result. The signing test reads
' the written file back and locates /ByteRange. It then takes the hex signature that sits in the
' gap between the two covered ranges and verifies it as a detached CMS signature over exactly
' those bytes.
Imports System.IO
Imports System.Text

' 027 signs the invoices it mails (Doc.20, Datos.8) through __PDF before sending them.
Public Class FirmaPdfTests

    ' A self-signed certificate "CN=Pruebas" (RSA 2048, password "clave") made for this test.
    Private Const CertificadoPfx As String =
        "MIIJSQIBAzCCCQ8GCSqGSIb3DQEHAaCCCQAEggj8MIII+DCCA68GCSqGSIb3DQEHBqCCA6AwggOcAgEAMIIDlQYJKoZIhvcNAQcB" &
        "MBwGCiqGSIb3DQEMAQMwDgQIGsBhABCrVUYCAggAgIIDaFYIKWbnKQz76NPKjl4RBl7sbRZ9BQvaQlbxIEDpvUx3g1FmCU3C1T/v" &
        "LVjkqmxZAhItu+seoRUOw0M33tqzurlD85wbzGnOo9KX7g3lYJZwzkBeRiYg4PI03461mXwsdPxvLPp/RqiE+Otc3pZBp4aPu//E" &
        "RQ25s+od8l1mpVPlpvfycRTsUFZWAYj+BPHUFKdTyzZqMMJpbQlCjGsAP2BKXcVnathDoPe/bio7h1dPYXTB93zP0Qfvan4Uzoy1" &
        "kwmBJF13uoZFXF4PtRNoHjyc0JpDYZn/jjVTmVWo2SRHnS2ItrF8JzFuoTBtuNL7Ntvd42uQzB1HO14yT9XiIMDIm/VktYJ69N0c" &
        "v8jGsvOoTeunjpKu0+uqfybiju6xXKvgTaTCRpErnpIpybHMi1nu6G+fC2L3BbXaWoDX4EXCpy1tC94r40RBV5derkaqR4xKlPN1" &
        "M5MHjVi3G2S4wkcheh13448alaHpaA3jv9b/jlizumvvb5QhMBAvj2LWrVTBCvVXwKC+7ROMIXgN62i1J/3isO+d2Mhn/VA+YsKf" &
        "kzw4L9g3WgVF4biSuPqQUCDQxAGxJU7hHDfy3dc70K7uxVoCzIKBPmQ2dujdDrzKcIs0AIPWwzrwqZNejiaaI4QEmEp1Rl1F/Obn" &
        "fcWQWetzAN8z0eY4h73zu49Zqf+p2Cy8O6gu+M3Stor3HTmDrG8YNlTxN0orrCow8t82Iswiutlk9JwMEPHJnjSFymZaB7uf4WJz" &
        "4i+rIQ/FbGbMfWBSJ8tHbbrhTaLr5RXwUb4aZKkqVbZt9bDX6kxfnDLBHmXn7NxZH/v0tzeuG2nPG1haoFlXWWNuQqmwL2OokkH5" &
        "5oDAowrwLIzU4Iiji5p9jmqhlqR12LIVKyxVHiq/FN0NTyIc5L2i61Y0ceFR3/jRDL5cQWmdRpZwSiztXG6+HrlhGjgzYe8vyApK" &
        "DWGnvn/Ih8lEy5H5dPJOTuPjDQ5016A4KMuBVeOvuIBI5Q0Hawo0+JDoSBdwSvufK8s4UdSzwIaQ22piZ7AR1EwrU8DEFdqtWqm/" &
        "ImxnWh16f/ULirZPeYjdMS8SiOFa5YhnZbWRpq9jHaYJDa0ChmBWuKpVHTRToaC0kM8OEwc9oYPf0Hq8zKCfOlU6Lrs6QK9Ew42j" &
        "HfDURQxDMIIFQQYJKoZIhvcNAQcBoIIFMgSCBS4wggUqMIIFJgYLKoZIhvcNAQwKAQKgggTuMIIE6jAcBgoqhkiG9w0BDAEDMA4E" &
        "CGxuWbSJnM4EAgIIAASCBMjySWIXyI6w5b9EoBmZmG+d6ACkcCN3RnUCQccjymUTwLmIXXkEF/xditmnt4cj8+om20nYIV3usaT4" &
        "rLRRoe577o5Nb12w7j49sa50QjxPdCrKB8YLTHlSsvyfji6AT4ErBecNppmdFx+7rYaogsg5BXj1rYumLRoA19kA53XiIk2EQvEt" &
        "tsMylFbjHwbgb8ObyjT2p/5oybYztQ/ynC3FF6TTRluhE+mimrQHSbqzRfsoZgrpRVoqjqAT7W0NaoSB/ceQD6LNQ0KMv4qowSp0" &
        "Y3RYSWY2t+/7aYBBLSKPSpQqUBGhy8PjIlk2ZlP2vk7YlMGaJq2Sma8XsQStocPKSoGI+FXheCEFyMmM1VoMfDACkycDpV/ZGMLM" &
        "JHDIPWvrkcVmUuKv37F8nP3grfpTso4xpSduAkwTPEtJMcNnZKWwzctYk78Y9uMILIRF6YDGJc+3ZnVqA8MNzl5V0fdytc8whfKH" &
        "WCmKuyK2H6o/ss4CkOJmrGfvVtR/Fdi+1rBtrKUGIM3xhC/ttYjERhg5W4fWpTjU8owGV/nAQlvieaDFfBX8t+bsFtS5rIKSdbDK" &
        "w1z/4dvsbEO616YY5Bcneu6T85tef7m6xfB1J8Z/POkheJM5VK2FUGTjmGm15v+VNNpaOJ3aVuS//9aeKG19TBwFoNpXjKiAmVOj" &
        "Hp67mBeVzufwXv1D2enGG7tmc2JgKWr23VCdMzBV7ZIWQCZ1ctKRo0J7IHVEgzb8nz6OAhV0BaYzzXSrtTv6vFVt525qcKJ7t9o7" &
        "j/5p2mendg6691KbfZ15u72yIilWjQnrYq3zeRUCmJtYxwd1sJPCfU5SYDtD3ygdRMfJEUuBEz9su4hXoLUefPX8fwt0jYDNgmie" &
        "CL6ITVwIMIN25wbLZi+oXW+0IOPgWrjefiCkYU7Pe7ezJkhQge8ovDqAJ+JJtQfuZoUyXFh2ErCnXoiBCmyyqn5DWefMHtTSxTBC" &
        "eibPebmtcxJPPw/nFNURtik+Cenf60tRG69CKJSAzAPrzB2uQIbCc3aCpqPHgrPOEUgibE29/A5NRpIlRaQ4PB5SLlOpheTsqRAN" &
        "BdcYTbJ0pdC8nnAzRtk4gIBA9sGHRDt1Wtn25BE3FS07uPh+dZWErtOLojmf88y5pF4MV3Xg33m/Rc62F0ozgJsf0KBXqUnq/+Mg" &
        "pkW9PJqgVxBVCysZtpGkYTMRtizH7VX61fMRp0Qw4RWTUIqXthfb59Z96fm5BT1S5lrenIO1HRDkR0ClY01pJHYMS5YFjSWVCkmX" &
        "dWYjKxGLQNhkUIur4P43ZxKtehlUe1W849ImiIj0S44P3ry2fwTK1FqqpE9fKPAHv6OWLzk3J3icnM3o9Wbdvo5Wh0HNMzTOhAmA" &
        "VuoYK0FzrxVhVEptNGnaRCLwdErT2gVbuZljMdfGR0orJYIL8qp4azyTg92B/IBptkKNGX0NPNzTQv+TfXb+SCG+KkXWK5MLwkBP" &
        "hMbu+JcpPMZfGTMH0wUjeJx9EpmwxyGDAauM3r3N2aBsYnA8V0n8NHG5KHkoC2sJpVeAcV04R0BGKCsuZG2JhEuAI4CIL/nYI6OJ" &
        "Uckgu0IIIUBVlgvTa2LJwhoUuOcOg+AqqKYJUvN+sacu2zNY/NJ0IBUxJTAjBgkqhkiG9w0BCRUxFgQUl9CK4LKwcng+G8Al1m1q" &
        "I98yf6owMTAhMAkGBSsOAwIaBQAEFLpPk3N/5L6x1N9ueSee0u+Ta6z+BAhj97B6LxY7gAICCAA="

    ''' <summary>
    ''' A one-page PDF whose catalog is object 1, page tree object 2 and page object 3. Its bytes
    ''' are the prefix that the signing test expects the signed file to keep unchanged.
    ''' </summary>
    Private Shared Function PdfMinimo() As Byte()
        Dim objetos = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                       "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] >>"}
        ' Every offset recorded below is a character count from the start of this header. ASCII
        ' encoding keeps one character per byte, so these counts are true byte offsets.
        Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
        Dim pos As New List(Of Integer)
        For i As Integer = 0 To objetos.Length - 1
            ' Each object starts where the builder currently ends. For example, object 1 starts at
            ' 9, right after the 9-character "%PDF-1.4" line.
            pos.Add(sb.Length)
            sb.Append((i + 1) & " 0 obj" & vbLf & objetos(i) & vbLf & "endobj" & vbLf)
        Next
        ' startxref must point at the "xref" keyword, so the offset is taken before the table is
        ' appended.
        Dim xref = sb.Length
        ' The subsection starts at object 0 and has 4 entries: the free head entry plus the three
        ' objects. Each entry is exactly 20 bytes: 10 digits, space, 5 digits, space, flag, space,
        ' LF.
        sb.Append("xref" & vbLf & "0 4" & vbLf & "0000000000 65535 f " & vbLf)
        For Each p In pos
            ' The offset is padded to ten digits, so 9 is written as 0000000009.
            sb.Append(p.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        ' /Size counts entry 0, so it is one more than the number of objects.
        sb.Append("trailer" & vbLf & "<< /Size 4 /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return Encoding.ASCII.GetBytes(sb.ToString)
    End Function

    ''' <summary>A PDF whose pages are 842 high and as wide as given, one page for each width.</summary>
    Private Shared Function PdfDePaginas(ParamArray anchos As Integer()) As Byte()
        ' Page objects are numbered from 3, after the catalog and page tree. Widths (100, 200)
        ' give "3 0 R 4 0 R".
        Dim kids = String.Join(" ", anchos.Select(Function(a, i) (i + 3) & " 0 R"))
        ' The catalog and page tree come first so that their numbers 1 and 2 match the /Pages and
        ' /Parent references. The pages follow in the order the widths were given.
        Dim objetos = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [" & kids & "] /Count " & anchos.Length & " >>"}.
            Concat(anchos.Select(Function(a) "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & a & " 842] >>")).ToArray
        Dim sb As New StringBuilder("%PDF-1.4" & vbLf)
        Dim pos As New List(Of Integer)
        For i As Integer = 0 To objetos.Length - 1
            pos.Add(sb.Length)
            sb.Append((i + 1) & " 0 obj" & vbLf & objetos(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref = sb.Length
        ' The entry count is the number of objects plus the free entry. Five widths make 7
        ' objects, so the subsection header is "0 8".
        sb.Append("xref" & vbLf & "0 " & (objetos.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For Each p In pos
            sb.Append(p.ToString("0000000000") & " 00000 n " & vbLf)
        Next
        sb.Append("trailer" & vbLf & "<< /Size " & (objetos.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Return Encoding.ASCII.GetBytes(sb.ToString)
    End Function

    <Fact>
    Public Sub InsertarPagina_LaNuevaVaDetrasDeLaIndicadaYElArchivoQuedaCerrado()
        ' A unique temp name keeps runs from sharing a file.
        Dim archivo = Path.Combine(Path.GetTempPath, "swpdf" & Guid.NewGuid.ToString("N") & ".pdf")
        File.WriteAllBytes(archivo, PdfDePaginas(100, 200, 300, 400, 500))
        Dim pdf As New SW.__PdfProcessor(archivo)
        Assert.True(pdf.InsertarPagina(2))
        ' Six CropBox widths with a second 300 next to the third page: only one page was added and
        ' the others kept their order.
        Assert.Equal({100.0, 200.0, 300.0, 300.0, 400.0, 500.0}, pdf.Processor.Document.Pages.Select(Function(pg) pg.CropBox.Width).ToArray)
        ' Releases the document before the next call, which has to load it again by itself.
        pdf.Cerrar()
        ' Loaded by the call itself, the file is closed again even when the page does not exist.
        Assert.ThrowsAny(Of Exception)(Function() pdf.GirarPagina(9))
        Assert.False(pdf.Conectado)
    End Sub

    <Fact>
    Public Sub LaFirmaCubreElArchivoYSeVerificaConElCertificado()
        ' One folder per run holds the certificate, the source and the signed file.
        Dim carpeta = Path.Combine(Path.GetTempPath, "swpdf" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(carpeta)
        Dim pfx = Path.Combine(carpeta, "cert.pfx")
        ' The embedded PKCS#12 is written to disk because AsignarCertificado takes a path.
        File.WriteAllBytes(pfx, Convert.FromBase64String(CertificadoPfx))
        Dim origen = Path.Combine(carpeta, "Factura.pdf")
        Dim original = PdfMinimo()
        File.WriteAllBytes(origen, original)

        Dim pdf As New SW.__PDF
        ' A wrong password gives False rather than an exception. The right password then succeeds
        ' with the same method and hash.
        Assert.False(pdf.AsignarCertificado(pfx, "mala", SW.__PdfSignSetup.MetodosFirma.FirmaConSello, DevExpress.Office.DigitalSignatures.HashAlgorithmType.SHA256))
        Assert.True(pdf.AsignarCertificado(pfx, "clave", SW.__PdfSignSetup.MetodosFirma.FirmaConSello, DevExpress.Office.DigitalSignatures.HashAlgorithmType.SHA256))
        ' A missing image file is rejected with False.
        Assert.False(pdf.AsignarImagen(Path.Combine(carpeta, "no.png"), 1, 0, 10, 10, 0, 0, False, ""))
        Assert.True(pdf.AsignarDefinicionFirma("{ReemplazarOriginal}", "soporte", "Factura", "", True, "", "", True, False, True, False))
        Dim firmado = Path.Combine(carpeta, "Factura_firmada.pdf")
        Assert.True(pdf.FirmarDocumento(origen, firmado))

        Dim b = File.ReadAllBytes(firmado)
        ' After signing, the source file holds the same bytes as the output file.
        Assert.Equal(b, File.ReadAllBytes(origen))
        ' The signed file begins with every original byte, so the signature was appended as an
        ' update rather than by rewriting the file.
        Assert.Equal(original, b.Take(original.Length).ToArray)
        ' Code page 28591 maps each byte to one character, so string indexes equal the byte
        ' offsets used by the ByteRange arithmetic.
        Dim texto = Encoding.GetEncoding(28591).GetString(b)
        ' The first range runs from 0 with length a1. The second starts at a2 with length a3. The
        ' gap between them holds /Contents.
        Dim m = RegularExpressions.Regex.Match(texto, "/ByteRange \[0 (\d+) (\d+) (\d+)\]")
        Assert.True(m.Success)
        Dim a1 = CInt(m.Groups(1).Value), a2 = CInt(m.Groups(2).Value), a3 = CInt(m.Groups(3).Value)
        ' The second range must end exactly at the end of the file, leaving only the gap unsigned.
        Assert.Equal(b.Length, a2 + a3)
        Dim cubierto = b.Take(a1).Concat(b.Skip(a2)).ToArray
        ' The gap starts with '<' at a1 and ends with '>' at a2-1. For example, a1=1000 and
        ' a2=9194 give 8192 hex digits.
        Dim hex = texto.Substring(a1 + 1, a2 - a1 - 2)
        Dim der = Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray
        ' The signature is a DER SEQUENCE padded with zeros: its length comes from its header.
        Dim nl = If(der(1) < &H80, 0, der(1) And &H7F)
        ' A length byte below 0x80 is the length itself. Otherwise its low bits give how many
        ' length bytes follow. For example, 30 82 05 A1 gives nl=2 and a content length of 1441,
        ' so 1445 bytes are kept and the zero padding is dropped.
        Dim largo = If(nl = 0, der(1), der.Skip(2).Take(nl).Aggregate(0, Function(acc, x) acc * 256 + x)) + 2 + nl
        ' SignedCms (System.Security) verifies the detached signature over the covered bytes.
        Dim pkcs = Reflection.Assembly.Load("System.Security, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")
        Dim contenido = Activator.CreateInstance(pkcs.GetType("System.Security.Cryptography.Pkcs.ContentInfo"), New Object() {cubierto})
        ' True marks the signature as detached, so Decode takes the signed content from contenido.
        Dim cms As Object = Activator.CreateInstance(pkcs.GetType("System.Security.Cryptography.Pkcs.SignedCms"), New Object() {contenido, True})
        cms.Decode(der.Take(largo).ToArray)
        ' True checks the signature only and not the certificate chain, which a self-signed
        ' certificate would not pass.
        cms.CheckSignature(True)
        Assert.Equal("CN=Pruebas", cms.SignerInfos(0).Certificate.Subject)
        ' The signature field is object 5, the first one after the original three objects.
        ' SigFlags 3 sets both SignaturesExist and AppendOnly.
        Assert.Contains("/AcroForm << /Fields [5 0 R] /SigFlags 3 >>", texto)
        ' /Prev must be the original xref offset, linking the new cross-reference section back to
        ' the old one.
        Assert.Contains("/Prev " & Encoding.ASCII.GetString(original).IndexOf("xref" & vbLf) & " ", texto)
    End Sub
End Class
