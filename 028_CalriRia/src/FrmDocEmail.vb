' Prefills an email dialog (to, CC, BCC, subject, body) from configuration keys built as "Mail"
' plus the document type plus a suffix, and lets the user edit them. Send copies the edited texts
' into the public fields and closes with OK, while Cancel closes without touching them. Callers
' read those fields after an OK result.
Imports System.IO
Imports System.Text

Public Class FrmDocEmail

    ''' <summary>
    ''' These fields are set only by Enviar, so after Cancel they keep their prior values.
    ''' </summary>
    Public para As String
    Public cc As String
    Public cco As String
    Public asunto As String
    Public cuerpo As String

    Private _core As __Core
    Private _tipoDoc As String = ""

    Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BBI_Cancelar.ItemClick
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BBI_Enviar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) _
        Handles BBI_Enviar.ItemClick
        Try
            para = TPara.Text
            cc = TCC.Text
            cco = TCCO.Text
            asunto = TAsunto.Text
            cuerpo = TCuerpo.Text

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Public Sub New(core_ As __Core, tipoDoc_ As String)

        InitializeComponent()

        Me._tipoDoc = tipoDoc_
        Me._core = core_

    End Sub

    Private Sub FrmDocEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' For a document type "Factura" this reads the key "MailFactura_Para".
            TPara.Text = _core.ParametroConfiguracion("Mail" & _tipoDoc & "_Para")
            TCC.Text = _core.ParametroConfiguracion("Mail" & _tipoDoc & "_CC")
            TCCO.Text = _core.ParametroConfiguracion("Mail" & _tipoDoc & "_CCO")
            TAsunto.Text = _core.ParametroConfiguracion("Mail" & _tipoDoc & "_Asunto")

            ' This local shadows the public cuerpo field, so Load never sets the field.
            Dim cuerpo As String = _core.ParametroConfiguracion("Mail" & _tipoDoc & "_Cuerpo")
            If cuerpo <> "" Then
                ' A value such as "file:C:\b.txt" loses its prefix, matched case-insensitively,
                ' and becomes that file's text read with the system default encoding. If the file
                ' is missing, the bare path stays as the body.
                If cuerpo.Length > 5 Then
                    If cuerpo.Substring(0, 5).ToUpper = "FILE:" Then
                        cuerpo = cuerpo.Substring(5)
                        If File.Exists(cuerpo) Then
                            cuerpo = File.ReadAllText(cuerpo, Encoding.Default)
                        End If
                    End If
                End If
            End If
            TCuerpo.Text = cuerpo

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub
End Class
