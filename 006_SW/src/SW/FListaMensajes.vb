' Window that collects message lines in the list Lista and can write them to a text file.
' NuevaLinea and NuevoArray add items, TextoLineas joins them into one string, and Grabar writes
' that string to disk. The window position is restored on load and saved on closing. F3 or the
' close button shuts the window, and the copy button passes the list to CopiaListado.
Namespace SW
Public Class FListaMensajes

    Public Function TextoLineas(Optional ByVal ponerHora As Boolean = False) As String
        Dim texto As String = ""
        Dim numLineas As Integer = 0
        ' The header begins and ends with a line break, so the first item follows directly on its
        ' own line.
        If ponerHora Then texto = vbCrLf & "LOG: " & Format(Now, "G") & vbCrLf
        For Each linea As String In Me.Lista.Items
            numLineas = numLineas + 1
            ' Breaks go only between items: "a","b" gives "a" & vbCrLf & "b", with no trailing
            ' break. An empty list gives "" or just the header.
            If numLineas > 1 Then texto &= vbCrLf
            texto &= linea
        Next
        Return texto
    End Function

    Public Function Grabar(ByVal archivo As String,
                           Optional ByVal numeroMaximoCaracteres As Integer = 0) As Boolean

        ' The file text never includes the timestamp header.
        Dim texto As String = TextoLineas()
        ' An empty path defaults to Log.txt in the application folder.
        If archivo = "" Then archivo = My.Application.Info.DirectoryPath & "\Log.txt"
        If SL.Sistema.Archivo.GrabarTexto(archivo, texto, True, System.Text.Encoding.UTF8) Then
            ' SL.Sistema.Archivo.Recortar is called only with a positive limit.
            If numeroMaximoCaracteres > 0 Then
                SL.Sistema.Archivo.Recortar(archivo, numeroMaximoCaracteres, True)
            End If
            Return True
        Else
            Return False
        End If
    End Function

    Public Function NuevaLinea(ByVal Linea As String) As Boolean

        Dim Retorno As Boolean

        Try
            ' Only CRLF triggers splitting, so a lone LF stays inside one item. "a" & vbCrLf & "b"
            ' adds two items, and a trailing CRLF adds an empty last item.
            If InStr(Linea, vbCrLf) > 0 Then
                Linea = Linea.Replace(vbCrLf, vbLf)
                Dim lineas = Linea.Split(vbLf)
                For Each lin In lineas
                    Lista.Items.Add(lin)
                Next
            Else
                Lista.Items.Add(Linea)
            End If
            Retorno = True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Retorno = False
        End Try

        Return Retorno

    End Function
    '
    ' Mensajes del array
    '
    Public Function NuevoArray(ByVal textos As String()) As Boolean
        Try
            ' A Nothing array counts as success and adds nothing.
            If textos Is Nothing Then Return True
            Return Form.Control.List.AgregarLineas(Lista, textos)
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub FListaMensajes_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    Me.Close()
            End Select
        Catch ex As Exception

        End Try
    End Sub


    Private Sub FListaMensajes_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Any error while restoring the position is ignored, so the form still opens.
            Form.Posicion.Recuperar(Me, "", True)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_Copiar_Click(sender As System.Object, e As System.EventArgs) Handles TSB_Copiar.Click
        Form.Control.List.CopiaListado(Lista)
    End Sub

    Private Sub FListaMensajes_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Form.Posicion.Guardar(Me, "", True, Nothing, Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
