''' <summary>
''' Progress window that a long loop shows (Show), moves on (Valor) and closes (Close). nStep is
''' the number of steps of the whole process, and opacidad its opacity in percent.
''' </summary>
Public Class XF_BarraProgreso

    Public Sub New(titulo As String, Optional subtitulo As String = "", Optional nStep As Integer = 100, Optional opacidad As Integer = 100)
        InitializeComponent()
        Text = titulo
        LSubtitulo.Text = subtitulo
        LInfo.Text = ""
        Barra.Maximum = Math.Max(nStep, 1)
        Opacity = Math.Min(Math.Max(opacidad, 10), 100) / 100
    End Sub

    ''' <summary>
    ''' A line of information under the bar.
    ''' </summary>
    Public Property Info As String
        Get
            Return LInfo.Text
        End Get
        Set(value As String)
            LInfo.Text = value
            Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Moves the bar to step valor (kept within 0 and nStep) and shows texto under the title;
    ''' texto "NULL" leaves the text as it was.
    ''' </summary>
    Public Sub Valor(valor As Integer, Optional texto As String = "NULL")
        Barra.Value = Math.Min(Math.Max(valor, 0), Barra.Maximum)
        If texto <> "NULL" Then LSubtitulo.Text = texto
        Refresh()
    End Sub

End Class
