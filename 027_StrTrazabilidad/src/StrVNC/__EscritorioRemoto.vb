Namespace StrVNC
    ''' <summary>
    ''' Stand-in for the remote desktop (VNC) viewer that the users' screen opens on a workstation:
    ''' the viewer itself is an outside program and is not rebuilt. This one opens the VNC
    ''' connection (port 5900, or host:port), reads the server's protocol version and shows it in a
    ''' window, inside Contenedor when one is given.
    ''' </summary>
    Public Class __EscritorioRemoto
        Public ReadOnly Property Host As String
        Public ReadOnly Property Version As String = ""

        Public Sub New(host As String, password As String, contenedor As Control)
            Me.Host = host
            Dim puerto As Integer = 5900
            Dim h As String = If(host, "")
            If h.Contains(":") Then
                Integer.TryParse(h.Substring(h.LastIndexOf(":"c) + 1), puerto)
                h = h.Substring(0, h.LastIndexOf(":"c))
            End If
            Dim estado As String
            Try
                Using c As New Net.Sockets.TcpClient
                    c.ReceiveTimeout = 5000
                    c.Connect(h, puerto)
                    Dim buf(11) As Byte
                    Dim n = c.GetStream().Read(buf, 0, 12)
                    _Version = Text.Encoding.ASCII.GetString(buf, 0, n).Trim
                End Using
                estado = "Conectado con " & h & ":" & puerto & " (" & _Version & ")"
            Catch ex As Exception
                estado = "No se pudo conectar con " & h & ":" & puerto & ": " & ex.Message
            End Try
            Dim l As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = estado}
            If contenedor IsNot Nothing Then
                contenedor.Controls.Add(l)
            Else
                Dim f As New Form With {.Text = "Escritorio remoto: " & host, .Size = New Size(480, 160)}
                f.Controls.Add(l)
                f.Show()
            End If
        End Sub
    End Class
End Namespace
