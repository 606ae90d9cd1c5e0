' A login dialog that takes a user name and password and closes with DialogResult OK when the user
' confirms by Enter, the button or F3. Any other way of closing ends the whole application,
' because FormClosing runs End unless DialogResult is already OK. The exit label and F11 ask for
' confirmation before ending. The form does not check the credentials itself; they stay in the
' text boxes.
Imports SW
Public Class FrmUsuarioPassword

    ''' <summary>
    ''' A non-empty default user is shown in TUsuario, and Load then puts the focus on the password
    ''' box instead.
    ''' </summary>
    Public Sub New(Optional ByVal usuarioDefecto As String = "")
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Me.TUsuario.Text = usuarioDefecto
    End Sub

    Private Sub FPassword_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            __Imagenes.__ColocarImagenSvg(Me.BEntrar, "Ok", DevExpress.XtraEditors.ImageLocation.MiddleCenter, Nothing, "{Images}")
            __Imagenes.__ColocarImagenSvg(Me.PictUsuario.ImageOptions, "UserKey", ContentAlignment.MiddleLeft, Nothing, "{Images}")
            ' The product name comes from the file version info of the executing assembly.
            Me.LAplicacion.Text = FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductName
            Me.LVersion.Text = "Versión " & Application.ProductVersion
            If Me.TUsuario.Text <> "" Then
                Me.TPassWord.Focus()
            Else
                Me.TUsuario.Focus()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' DialogResult must be set before Close so that FormClosing lets the dialog close normally.
    ''' Returns False only when an exception was caught.
    ''' </summary>
    Private Function PulsarAceptar() As Boolean
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub ImageSalir_Click(sender As Object, e As EventArgs) Handles ImageSalir.Click
        Salir()
    End Sub
    Private Sub Salir()
        Try
            ' End stops the process at once, so nothing after this runs.
            If MsgBox("¿Desea cerrar la aplicación?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                End
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Hovering over the exit image reveals the label; moving over the form hides it again.
    ''' </summary>
    Private Sub ImageSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles ImageSalir.MouseMove
        Me.LSalir.Visible = True
    End Sub

    Private Sub LSalir_Click(sender As Object, e As EventArgs) Handles LSalir.Click
        Salir()
    End Sub

    Private Sub LSalir_MouseMove(sender As Object, e As MouseEventArgs) Handles LSalir.MouseMove
        Me.LSalir.ForeColor = System.Drawing.ColorTranslator.FromOle(&HC0)
    End Sub

    Private Sub tUsuario_Enter(sender As Object, e As EventArgs) Handles TUsuario.Enter
        Me.TUsuario.SelectAll()
    End Sub

    Private Sub TUsuario_KeyDown(sender As Object, e As KeyEventArgs) Handles TUsuario.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' An entry longer than 15 characters that contains a colon is accepted at once,
                ' with no password step. For example, "abcdefghijklmnop:x" (18 characters) closes
                ' the form with OK.
                If Me.TUsuario.Text.Length > 15 Then
                    If InStr(Me.TUsuario.Text, ":") > 0 Then
                        PulsarAceptar()
                        Exit Sub
                    End If
                End If
                ' Suppressing the key keeps Enter from reaching the text box before focus moves
                ' on.
                e.SuppressKeyPress = True
                Me.TPassWord.Focus()
            End If
        Catch Err As Exception
        End Try
    End Sub

    Private Sub FPassword_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        Try
            Me.LSalir.ForeColor = Color.FromArgb(255, 0, 0)
            Me.LSalir.Visible = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TPassWord_Enter(sender As Object, e As EventArgs) Handles TPassWord.Enter
        Me.TPassWord.SelectAll()
    End Sub

    Private Sub TPassWord_KeyDown(sender As Object, e As KeyEventArgs) Handles TPassWord.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                PulsarAceptar()
                e.SuppressKeyPress = True
                Exit Sub
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FPassword_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' Only PulsarAceptar sets OK, so the close button or Alt+F4 end the program here.
            If Me.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Exit Sub
            End If
            End
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BEntrar_Click(sender As Object, e As EventArgs) Handles BEntrar.Click
        PulsarAceptar()
    End Sub

    Private Sub FPassword___OLD_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' F3 acts like Enter, and F11 asks to exit. Errors are ignored.
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarAceptar()
                Case Keys.F11
                    Salir()
            End Select
        Catch
        End Try
    End Sub

End Class
