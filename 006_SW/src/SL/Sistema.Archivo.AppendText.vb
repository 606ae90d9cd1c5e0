Imports System.IO

Namespace SL
    Partial Public Class Sistema
        Partial Public Class Archivo
            ''' <summary>Adds texto, as it is, at the end of the file (created when missing).</summary>
            Public Shared Sub AppendText(archivo As String, texto As String)
                File.AppendAllText(archivo, texto)
            End Sub
        End Class
    End Class
End Namespace
