Imports System.Net
Imports System.Net.Mail

Namespace SL
''' <summary>
''' Sends e-mail through an SMTP server (the program's mailSettings in its .config still decide
''' the delivery method, e.g. a pickup folder). Anonymous servers get no credentials.
''' </summary>
Public Class __Email
    Public ReadOnly Property Servidor As String
    Public ReadOnly Property De As String
    Public ReadOnly Property Puerto As Integer
    Public ReadOnly Property Anonimo As Boolean
    Public ReadOnly Property Usuario As String
    Public ReadOnly Property Ssl As Boolean
    Private ReadOnly _password As String
    ''' <summary>Why the last Enviar failed ("" when it did not).</summary>
    Public Property UltimoError As String = ""

    Public Sub New(servidor As String, de As String, Optional puerto As Integer = 25, Optional anonimo As Boolean = True,
                   Optional usuario As String = "", Optional password As String = "", Optional ssl As Boolean = False)
        Me.Servidor = servidor
        Me.De = de
        Me.Puerto = If(puerto <= 0, 25, puerto)
        Me.Anonimo = anonimo
        Me.Usuario = usuario
        _password = password
        Me.Ssl = ssl
    End Sub

    Private Shared Function Lista(valor As Object) As List(Of String)
        Dim l As New List(Of String)
        If valor Is Nothing OrElse valor Is DBNull.Value Then Return l
        If TypeOf valor Is String Then
            l.AddRange(CStr(valor).Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) x.Trim).Where(Function(x) x <> ""))
        ElseIf TypeOf valor Is IEnumerable Then
            For Each o In CType(valor, IEnumerable)
                l.AddRange(Lista(o))
            Next
        End If
        Return l
    End Function

    ''' <summary>
    ''' Sends the message to para (addresses separated by ";" or ","), with copies and the files
    ''' attached; with unoPorDestinatario each address of para gets its own message. False, with
    ''' the reason in UltimoError, when it cannot be sent.
    ''' </summary>
    Public Function Enviar(para As String, asunto As String, cuerpo As String, Optional cc As String = "", Optional cco As String = "",
                           Optional adjuntos As Object = Nothing, Optional html As Boolean = False,
                           Optional codificacion As Text.Encoding = Nothing, Optional unoPorDestinatario As Boolean = False) As Boolean
        UltimoError = ""
        Try
            Dim destinos = Lista(para)
            Dim grupos As IEnumerable(Of List(Of String)) = If(unoPorDestinatario, destinos.Select(Function(d) New List(Of String) From {d}), {destinos})
            Using cliente As SmtpClient = ClienteSmtp.NuevoClienteSmtp(Servidor, Puerto)
                cliente.EnableSsl = Ssl
                If Not Anonimo AndAlso Usuario <> "" Then cliente.Credentials = New NetworkCredential(Usuario, _password)
                For Each g In grupos
                    Using m As New MailMessage
                        m.From = New MailAddress(De)
                        g.ForEach(Sub(d) m.To.Add(d))
                        Lista(cc).ForEach(Sub(d) m.CC.Add(d))
                        Lista(cco).ForEach(Sub(d) m.Bcc.Add(d))
                        m.Subject = If(asunto, "")
                        m.Body = If(cuerpo, "")
                        m.IsBodyHtml = html
                        If codificacion IsNot Nothing Then
                            m.BodyEncoding = codificacion
                            m.SubjectEncoding = codificacion
                        End If
                        For Each a In Lista(adjuntos)
                            m.Attachments.Add(New Attachment(a))
                        Next
                        cliente.Send(m)
                    End Using
                Next
            End Using
            Return True
        Catch ex As Exception
            UltimoError = ex.Message
            Return False
        End Try
    End Function
End Class
End Namespace
