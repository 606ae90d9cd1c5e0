''' <summary>
''' Plain message dialog: a green window for a done order and a red one for a refused one, with the
''' text in large letters, a second line under it and one button to close it.
''' </summary>
Public Class FOk
    Public Sub New(ByVal Ok As Boolean, ByVal Texto As String, ByVal Texto2 As String)
        InitializeComponent()
        BackColor = If(Ok, Color.LimeGreen, Color.Red)
        Text = If(Ok, "OK", "ERROR")
        LTexto.Text = Texto
        LTexto2.Text = Texto2
    End Sub
End Class
