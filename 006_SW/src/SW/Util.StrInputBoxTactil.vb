Namespace SW

' What 027's touch screens call: the input box asked from a touch screen (the
' last argument). The on-screen keyboard of the touch terminals is not rebuilt here: the same
' box is shown, which the terminal's own keyboard fills.
Partial Public Class Util

    Public Shared Function StrInputBox(pregunta As String, ByRef respuesta As String, esNumerico As Boolean, esFecha As Boolean, titulo As String,
                                       sePuedeAceptarEnBlanco As Boolean, multiLinea As Boolean, mostrarBotones As Boolean, esPassword As Boolean, tactil As Boolean) As Boolean
        Return StrInputBox(pregunta, respuesta, esNumerico, esFecha, titulo, sePuedeAceptarEnBlanco, multiLinea, mostrarBotones, esPassword)
    End Function

End Class

End Namespace
