' Parametro supplies the message line break. App starts desktop tools by trying a list of command
' lines in turn, Windows ones first, stopping at the first that Process.Start accepts.
Imports System.IO

Namespace SW
''' <summary>Common text constants.</summary>
Public Class Parametro
    ''' <summary>The line break used in messages.</summary>
    Public Shared ReadOnly Property PonSaltoLinea As String
        Get
            Return vbCrLf
        End Get
    End Property
End Class

''' <summary>Opens the usual desktop programs.</summary>
Public Class App
    ''' <summary>
    ''' Each candidate splits at its first space into program and arguments, e.g. "systemctl" and
    ''' "list-units --type=service". A failed start moves on to the next; False when none starts.
    ''' </summary>
    Private Shared Function Abrir(ParamArray candidatos As String()) As Boolean
        For Each c In candidatos
            Try
                Dim partes = c.Split(New Char() {" "c}, 2)
                Process.Start(partes(0), If(partes.Length > 1, partes(1), ""))
                Return True
            Catch ex As Exception
            End Try
        Next
        Return False
    End Function

    Public Shared Function AbrirCalculadora() As Boolean
        Return Abrir("calc.exe", "gnome-calculator", "xcalc")
    End Function

    Public Shared Function AbrirNavegador(Optional direccion As String = "about:blank") As Boolean
        Return Sistema.EjecutarArchivo(direccion)
    End Function

    Public Shared Function AbrirServicios() As Boolean
        Return Abrir("services.msc", "systemctl list-units --type=service")
    End Function

    ''' <summary>Opens the text file in the editor; with crearSiNoExiste an empty one is made first.</summary>
    Public Shared Function AbrirBlocNotas(Optional archivo As String = "", Optional crearSiNoExiste As Boolean = False, Optional linea As Integer = -1) As Boolean
        If archivo <> "" AndAlso crearSiNoExiste AndAlso Not File.Exists(archivo) Then File.WriteAllText(archivo, "")
        ' The quotes keep a path with spaces inside the argument part after the split at the first
        ' space.
        Dim a = If(archivo = "", "", """" & archivo & """")
        Return Abrir(("notepad.exe " & a).Trim, ("gedit " & a).Trim, ("xdg-open " & a).Trim)
    End Function
End Class
End Namespace
