' Two small dialogs built in code, with no designer: one shows a text until the user accepts it,
' the other asks for a PIN and closes with OK only when the typed text matches the one it was
' given. Each lays itself out in its constructor and is then shown modally. The message window
' sizes its height to the number of lines before it shows them.
Namespace SW
''' <summary>A message to the user with an Aceptar button.</summary>
Friend Class FUtilMensajes
    Inherits System.Windows.Forms.Form

    Private ReadOnly LTexto As New System.Windows.Forms.Label
    Private ReadOnly BAceptar As New System.Windows.Forms.Button

    Public Sub New()
        LTexto.Dock = System.Windows.Forms.DockStyle.Fill
        LTexto.Padding = New System.Windows.Forms.Padding(12)
        LTexto.Font = New Font(Me.Font.FontFamily, 11)
        BAceptar.Text = "Aceptar"
        BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        BAceptar.Dock = System.Windows.Forms.DockStyle.Bottom
        BAceptar.Height = 32
        ' The Fill label is added before the bottom button, so it sits at the front of the z-order
        ' and is docked last, taking only the space the button leaves.
        Controls.Add(LTexto)
        Controls.Add(BAceptar)
        AcceptButton = BAceptar
        ' Enter and Escape both press Aceptar, so either key closes the message with OK.
        CancelButton = BAceptar
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ClientSize = New Size(420, 150)
        Text = "Mensaje"
    End Sub

    ''' <summary>Shows the text and waits until the user accepts it.</summary>
    Public Sub Mensaje(texto As String)
        LTexto.Text = texto
        ' Lines are counted by LF, and a null text counts as one line; "a\nb\nc" gives 3 lines and
        ' a height of 110 + 60 = 170, and from 25 lines on (110 + 500 = 610) the height stays at
        ' 600.
        Dim lineas = If(texto, "").Split(CChar(vbLf)).Length
        ClientSize = New Size(420, Math.Min(600, 110 + lineas * 20))
        ShowDialog()
    End Sub
End Class

''' <summary>Asks for a PIN: Aceptar closes with OK only when the typed PIN is the expected one.</summary>
Friend Class FUtilPin
    Inherits System.Windows.Forms.Form

    Private ReadOnly _pin As String
    Friend ReadOnly LInfo As New System.Windows.Forms.Label
    Friend ReadOnly TPin As New System.Windows.Forms.TextBox
    Friend ReadOnly LAviso As New System.Windows.Forms.Label
    Friend WithEvents BAceptar As New System.Windows.Forms.Button
    Private ReadOnly BCancelar As New System.Windows.Forms.Button

    Public Sub New(pin As String, info As String)
        ' A null pin becomes "", so then only an empty entry matches.
        _pin = If(pin, "")
        LInfo.Text = If(info = "", "Introduzca el PIN", info)
        LInfo.Dock = System.Windows.Forms.DockStyle.Top
        LInfo.Height = 40
        TPin.Dock = System.Windows.Forms.DockStyle.Top
        TPin.UseSystemPasswordChar = True
        TPin.Font = New Font(Me.Font.FontFamily, 14)
        LAviso.Dock = System.Windows.Forms.DockStyle.Top
        LAviso.ForeColor = Color.Red
        Dim botones As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 36, .FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft}
        BAceptar.Text = "Aceptar"
        BCancelar.Text = "Cancelar"
        BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        botones.Controls.Add(BCancelar)
        botones.Controls.Add(BAceptar)
        ' Top-docked controls dock from the last added to the first, so LInfo ends at the top,
        ' TPin under it and LAviso under that, with the buttons along the bottom.
        Controls.Add(LAviso)
        Controls.Add(TPin)
        Controls.Add(LInfo)
        Controls.Add(botones)
        AcceptButton = BAceptar
        CancelButton = BCancelar
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ClientSize = New Size(320, 140)
        Text = "PIN"
    End Sub

    Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
        ' An exact, case-sensitive match; BAceptar has no DialogResult of its own, so on a
        ' mismatch the window stays open with the warning and the typed text selected for
        ' retyping.
        If TPin.Text = _pin Then
            DialogResult = System.Windows.Forms.DialogResult.OK
        Else
            LAviso.Text = "PIN incorrecto"
            TPin.SelectAll()
            TPin.Focus()
        End If
    End Sub
End Class
End Namespace
