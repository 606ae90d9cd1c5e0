Imports System.Runtime.CompilerServices

Namespace StrExtensiones

' What 027 calls: a list's search that asks for the text (the search menu), and
' the search of the same text again from the next item (search next), beside BuscarTexto with
' the text given.
Partial Public Module ExtensionesControles

    Private _ultimoTextoBuscado As String = ""

    <Extension()>
    Public Function BuscarTexto(lv As Windows.Forms.ListView, Optional siguiente As Boolean = False) As Boolean
        If Not siguiente OrElse _ultimoTextoBuscado = "" Then
            Dim texto As String = InputBox("Buscar", "Buscar", _ultimoTextoBuscado)
            If texto = "" Then Return False
            _ultimoTextoBuscado = texto
        End If
        Return SW.Form.Control.LV.BuscarTexto(lv, _ultimoTextoBuscado, siguiente)
    End Function

End Module

End Namespace
