Imports WF = System.Windows.Forms

Namespace StrL
''' <summary>
''' Conversion of values: a whole number written in decimal, hexadecimal, octal or binary is
''' shown in the other bases and as its character; a text is shown as its character codes.
''' </summary>
Public Class FConversionValores
    Inherits WF.Form

    Friend WithEvents TValor As New WF.TextBox With {.Dock = WF.DockStyle.Top}
    Friend WithEvents CoTipo As New WF.ComboBox With {.Dock = WF.DockStyle.Top, .DropDownStyle = WF.ComboBoxStyle.DropDownList}
    Friend ReadOnly TResultado As New WF.TextBox With {.Dock = WF.DockStyle.Fill, .Multiline = True, .ReadOnly = True,
        .Font = New Font(FontFamily.GenericMonospace, 10)}

    Public Sub New()
        CoTipo.Items.AddRange({"Decimal", "Hexadecimal", "Octal", "Binario", "Texto"})
        CoTipo.SelectedIndex = 0
        Controls.Add(TResultado)
        Controls.Add(TValor)
        Controls.Add(CoTipo)
        ActiveControl = TValor
        Text = "Conversión de valores"
        ClientSize = New Size(460, 220)
        StartPosition = WF.FormStartPosition.CenterScreen
    End Sub

    ''' <summary>The value in every form; tipo is the index of Decimal, Hexadecimal, Octal, Binario, Texto.</summary>
    Public Shared Function Convertir(valor As String, tipo As Integer) As String
        valor = If(valor, "").Trim
        If valor = "" Then Return ""
        If tipo = 4 Then
            Return "Decimal: " & String.Join(" ", valor.Select(Function(c) AscW(c).ToString)) & vbCrLf &
                   "Hexadecimal: " & String.Join(" ", valor.Select(Function(c) AscW(c).ToString("X2")))
        End If
        Dim n As Long
        Try
            n = Convert.ToInt64(valor, {10, 16, 8, 2}(tipo))
        Catch ex As Exception
            Return "Valor incorrecto"
        End Try
        Dim texto = "Decimal: " & n.ToString & vbCrLf & "Hexadecimal: " & Convert.ToString(n, 16).ToUpper & vbCrLf &
                    "Octal: " & Convert.ToString(n, 8) & vbCrLf & "Binario: " & Convert.ToString(n, 2)
        If n >= 32 AndAlso n <= &HFFFF Then texto &= vbCrLf & "Carácter: " & ChrW(CInt(n))
        Return texto
    End Function

    Private Sub Cambio(sender As Object, e As EventArgs) Handles TValor.TextChanged, CoTipo.SelectedIndexChanged
        TResultado.Text = Convertir(TValor.Text, CoTipo.SelectedIndex)
    End Sub
End Class
End Namespace
