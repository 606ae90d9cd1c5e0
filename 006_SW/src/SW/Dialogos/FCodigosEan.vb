' Computes or checks GS1 check digits as the user types. Every change of the text box runs the
' shared Analizar and shows its result in the label, and Copiar passes that label text to
' Sistema.CopiarTexto. Analizar decides by digit count whether the input lacks its check digit or
' already carries one. It leaves the digit itself to __DigitoEan, and when checking it compares
' that digit as text with the last character typed.
Namespace SW
''' <summary>
''' EAN / GS1 codes: type a code without its check digit (7, 12, 13 or 17 digits) to get the
''' digit and the full code, or a full code to see whether its check digit is right.
''' </summary>
Friend Class FCodigosEan
    Inherits System.Windows.Forms.Form

    Friend WithEvents TCodigo As New System.Windows.Forms.TextBox
    Friend ReadOnly LResultado As New System.Windows.Forms.Label
    Private WithEvents BCopiar As New System.Windows.Forms.Button
    Private ReadOnly BCerrar As New System.Windows.Forms.Button

    Public Sub New()
        Dim l As New System.Windows.Forms.Label With {.Text = "Código (con o sin dígito de control):", .Dock = System.Windows.Forms.DockStyle.Top, .Height = 24}
        TCodigo.Dock = System.Windows.Forms.DockStyle.Top
        TCodigo.Font = New Font(FontFamily.GenericMonospace, 14)
        LResultado.Dock = System.Windows.Forms.DockStyle.Fill
        LResultado.Font = New Font(FontFamily.GenericMonospace, 12)
        LResultado.Padding = New System.Windows.Forms.Padding(4)
        Dim botones As New System.Windows.Forms.FlowLayoutPanel With {.Dock = System.Windows.Forms.DockStyle.Bottom, .Height = 36, .FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft}
        BCerrar.Text = "Cerrar"
        BCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        BCopiar.Text = "Copiar"
        botones.Controls.Add(BCerrar)
        botones.Controls.Add(BCopiar)
        ' Docking is laid out from the last control added back to the first. The Fill label, added
        ' first, therefore gets whatever space the bottom buttons, the top caption and the text
        ' box leave.
        Controls.Add(LResultado)
        Controls.Add(TCodigo)
        Controls.Add(l)
        Controls.Add(botones)
        CancelButton = BCerrar
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        ClientSize = New Size(420, 170)
        Text = "Códigos EAN"
    End Sub

    ''' <summary>Description of the code typed: its full form with check digit, or whether the digit given is right.</summary>
    Friend Shared Function Analizar(codigo As String) As String
        ' Nothing or blank input gives an empty result, so clearing the box clears the label.
        Dim c = If(codigo, "").Trim
        If c = "" Then Return ""
        If Not c.All(Function(x) Char.IsDigit(x)) Then Return "Sólo se admiten dígitos"
        Select Case c.Length
            Case 7, 12, 13, 17
                ' Thirteen digits are ambiguous: they may be a full EAN-13 or a GTIN-14 without
                ' its digit, so both readings are given. The first 12 digits give the expected
                ' EAN-13 digit, and all 13 get a fourteenth digit appended.
                If c.Length = 13 Then
                    Dim dc = SL.Datos.__CodigosBarras.__DigitoEan(c.Substring(0, 12))
                    Dim txt = "Dígito de EAN-13: " & If(dc = c.Substring(12), "correcto", "incorrecto, debe ser " & dc)
                    Return txt & vbCrLf & "Como código sin dígito (EAN-14): " & c & SL.Datos.__CodigosBarras.__DigitoEan(c)
                End If
                ' Lengths 7, 12 and 17 only lack their digit, which is computed over the whole
                ' input and appended to it.
                Dim d = SL.Datos.__CodigosBarras.__DigitoEan(c)
                Return "Dígito de control: " & d & vbCrLf & "Código completo: " & c & d
            Case 8, 14, 18
                ' Lengths 8, 14 and 18 are full codes: the last character is dropped, the digit is
                ' recomputed over the rest and compared as text with the one typed.
                Dim dc = SL.Datos.__CodigosBarras.__DigitoEan(c.Substring(0, c.Length - 1))
                Return "Dígito de control " & If(dc = c.Substring(c.Length - 1), "correcto", "incorrecto, debe ser " & dc)
            Case Else
                ' Any other length, for example 10 digits, is reported together with its count.
                Return "Longitud no válida (" & c.Length & ")"
        End Select
    End Function

    Private Sub TCodigo_TextChanged(sender As Object, e As EventArgs) Handles TCodigo.TextChanged
        LResultado.Text = Analizar(TCodigo.Text)
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        Sistema.CopiarTexto(LResultado.Text)
    End Sub
End Class
End Namespace
