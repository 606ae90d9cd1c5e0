' Picks the System.Text.Encoding that Edi uses, based on the configuration parameter
' EdiCodificacion, and falls back to UTF-8 when the value is empty or unrecognised.
Imports StrTrazabilidad.StrT


Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class Edi

        Private Shared Function Codificacion() As System.Text.Encoding
            Dim lCodificacion As String = _ST.Core.ParametroConfiguracion("EdiCodificacion")
            ' An empty setting returns UTF-8 before any name matching is tried.
            If lCodificacion = "" Then Return System.Text.Encoding.UTF8
            ' ToUpper makes the name match case-insensitive, so "utf8" and "Utf8" both select
            ' UTF-8.
            Select Case lCodificacion.ToUpper
                Case "UTF7"
                    Return System.Text.Encoding.UTF7
                Case "UTF8"
                    Return System.Text.Encoding.UTF8
                Case "ASCII"
                    Return System.Text.Encoding.ASCII
                Case "UNICODE"
                    Return System.Text.Encoding.Unicode
                Case "UTF32"
                    Return System.Text.Encoding.UTF32
                Case "BIGENDIAN"
                    Return System.Text.Encoding.BigEndianUnicode
                Case "DEFAULT"
                    Return System.Text.Encoding.Default
                Case Else
                    ' A numeric value is treated as a code page number, so "1252" leads to
                    ' GetEncoding(1252).
                    If IsNumeric(lCodificacion) Then
                        Return System.Text.Encoding.GetEncoding(CInt(lCodificacion))
                    Else
                        ' Any other non-numeric text falls back to UTF-8 rather than raising an
                        ' error.
                        Return System.Text.Encoding.UTF8
                    End If

            End Select
        End Function
    End Class
End Class
End Namespace
