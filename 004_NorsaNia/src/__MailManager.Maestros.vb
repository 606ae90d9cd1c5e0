' Defines three masters over the mail tables (SMTP servers, user signatures and user-to-server
' assignments) and a sender that uses them. EnviarRegistros resolves the signed-in user's server
' id through DimeIdSmtp, loads that server's row from the SMTP master and renders the records as
' an HTML table. It then appends the user's first valid signature and sends the message through an
' SmtpClient built from the server row's SMTP_ columns.
Imports System.Net.Mail

''' <summary>SMTP servers of the mail settings (UT_MailSmtp).</summary>
Public Class __MailSMTP
    Inherits __Maestro

    Public Sub New(cnx As __Conexion)
        MyBase.New(cnx, "MailSmtp", Crear_DD("UT_MailSmtp", "MS", "IdSmtp", "", "SMTP_Email", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                            "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Servidores SMTP", 0)
    End Sub

End Class

''' <summary>Mail signatures of each user (UT_MailFirmas).</summary>
Public Class __MailFirmas
    Inherits __Maestro

    Public Sub New(cnx As __Conexion)
        MyBase.New(cnx, "MailFirmas", Crear_DD("UT_MailFirmas", "MF", "IdFirma", "", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                              "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Firmas de correo", 0)
        ' Orden is also the column the queries below sort on to pick the first row.
        CampoOrden = "Orden"
    End Sub

End Class

''' <summary>The SMTP server each user sends with, for every master or for one (UT_MailUsuarios).</summary>
Public Class __MailUsuarios
    Inherits __Maestro

    Public Sub New(cnx As __Conexion)
        MyBase.New(cnx, "MailUsuarios", Crear_DD("UT_MailUsuarios", "MU", "IdMailUsu", "", "Usuario", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Correo de usuarios", 0)
        CampoOrden = "Orden"
    End Sub

    ''' <summary>The SMTP server of a user for a master: the one set for that master first, else the one for all; 0 when none.</summary>
    Public Function DimeIdSmtp(usuario As String, maestro As String) As Integer
        ' A row for this exact master sorts first (0), ahead of rows with a blank or null master
        ' (1), then by Orden, and voided rows are left out. Example: rows ('', Orden 1) and
        ' ('Clientes', Orden 5) give the second for 'Clientes', but only the first for 'Pedidos'.
        Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT IdSmtp FROM " & Tabla & " WHERE Usuario=@p0 AND (Maestro=@p1 OR COALESCE(Maestro,'')='') AND FechaAnulacion IS NULL" &
                                                         " ORDER BY CASE WHEN Maestro=@p1 THEN 0 ELSE 1 END,Orden", usuario, maestro)
        ' Zero stands for no server, which EnviarRegistros turns into an exception.
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
        Return Database.A_Integer(dt.Rows(0)(0))
    End Function

End Class

Partial Public Class __MailManager

    ''' <summary>
    ''' Mails records (as a table) from a master, with the SMTP server and the first signature of
    ''' the signed-in user. Fails when the user has no SMTP server for the master.
    ''' </summary>
    Public Function EnviarRegistros(maestro As String, para As String, asunto As String, registros As DataTable) As Boolean
        ' With no identification the user is empty, so only rows whose Usuario is the empty string
        ' can match.
        Dim usuario As String = If(_cnx.Identificacion Is Nothing, "", _cnx.Identificacion.Usuario.Codigo)
        Dim idSmtp As Integer = MailUsuarios.DimeIdSmtp(usuario, maestro)
        If idSmtp = 0 Then Throw New Exception("El usuario " & usuario & " no tiene servidor SMTP para " & maestro)
        Dim s As DataRow = Smtp.DataRow(idSmtp, False)
        If s Is Nothing Then Throw New Exception("Servidor SMTP no encontrado: " & idSmtp)
        Dim cuerpo As New Text.StringBuilder("<table border=""1""><tr>")
        For Each c As DataColumn In registros.Columns
            ' Column names are encoded so that they cannot break the table markup.
            cuerpo.Append("<th>").Append(Net.WebUtility.HtmlEncode(c.ColumnName)).Append("</th>")
        Next
        cuerpo.Append("</tr>")
        For Each r As DataRow In registros.Rows
            cuerpo.Append("<tr>")
            For Each v As Object In r.ItemArray
                ' Cells follow ItemArray order, so they line up with the header cells written
                ' above.
                cuerpo.Append("<td>").Append(Net.WebUtility.HtmlEncode(SL.__DB.__A_Texto(v))).Append("</td>")
            Next
            cuerpo.Append("</tr>")
        Next
        cuerpo.Append("</table>")
        ' Only the first unvoided signature by Orden is used; when there is none, the body ends at
        ' the table.
        Dim f As DataTable = __Consulta.Tabla(db, "SELECT Firma,Html FROM " & Firmas.Tabla & " WHERE Usuario=@p0 AND FechaAnulacion IS NULL ORDER BY Orden", usuario)
        If f IsNot Nothing AndAlso f.Rows.Count > 0 Then
            Dim firma As String = SL.__DB.__A_Texto(f.Rows(0)("Firma"))
            ' A signature flagged Html is inserted as it stands; otherwise it is encoded and its
            ' line feeds become <br/>.
            cuerpo.Append("<br/>").Append(If(SL.__DB.__A_Boolean(f.Rows(0)("Html")), firma, Net.WebUtility.HtmlEncode(firma).Replace(vbLf, "<br/>")))
        End If
        Using m As New MailMessage(SL.__DB.__A_Texto(s("SMTP_Email")), para, asunto, cuerpo.ToString)
            m.IsBodyHtml = True
            Using c As SmtpClient = SL.ClienteSmtp.NuevoClienteSmtp(SL.__DB.__A_Texto(s("SMTP_Servidor")), SL.__DB.__A_Integer(s("SMTP_Puerto")))
                c.EnableSsl = SL.__DB.__A_Boolean(s("SMTP_SSL"))
                ' Network authentication takes precedence over the anonymous flag; explicit
                ' credentials are set only when neither flag is true.
                If SL.__DB.__A_Boolean(s("SMTP_AutenticacionRed")) Then
                    c.UseDefaultCredentials = True
                ElseIf Not SL.__DB.__A_Boolean(s("SMTP_Anonimo")) Then
                    c.Credentials = New Net.NetworkCredential(SL.__DB.__A_Texto(s("SMTP_Usuario")), SL.__DB.__A_Texto(s("SMTP_Password")))
                End If
                c.Send(m)
            End Using
        End Using
        ' True is reached only after Send; every failure throws instead of returning False.
        Return True
    End Function

End Class
