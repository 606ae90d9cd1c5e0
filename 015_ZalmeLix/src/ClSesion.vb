' Decides at startup whether the program runs as PRO or DEMO, and stops extra copies.
' DimeNombreProceso derives the process name from the running module and can end the program when
' that name doesn't match NombreArchivoEjecutable. The session and instance counts both look
' processes up by that name. EstaActivado combines the session count with the licence count from
' ClRegistro, sets Producto, and ends the program with a message when the limit is exceeded. Set
' Programa before calling EstaActivado, since it is passed to the registry check and shown in
' every message.
Imports System.Diagnostics
Imports SW

Public Class ClSesion

    Private _Programa As String
    Private _NoComprobarNombreInstancia As Boolean
    Private _Producto As String
    Private _NombreArchivoEjecutable As String
    Public Property NombreArchivoEjecutable As String
        Get
            Return _NombreArchivoEjecutable
        End Get
        Set(value As String)
            ' Normalises to upper case without the .EXE extension, so "app.exe" becomes "APP" and
            ' can be compared with the uppercased module name in DimeNombreProceso. An empty value
            ' is stored unchanged and turns that name check off.
            If value <> "" Then

                value = value.ToUpper
                If InStr(value, ".EXE") > 0 Then
                    value = value.Replace(".EXE", "")
                End If

            End If
            _NombreArchivoEjecutable = value
        End Set
    End Property

    Public Property Programa As String
        Get
            Return _Programa
        End Get
        Set(value As String)
            _Programa = value
        End Set
    End Property
    Public Property NoComprobarNombreInstancia As Boolean
        Get
            Return _NoComprobarNombreInstancia
        End Get
        Set(value As Boolean)
            _NoComprobarNombreInstancia = value
        End Set
    End Property
    Public ReadOnly Property Producto() As String
        Get
            Return _Producto
        End Get
    End Property

    Public Function DimeNumeroSesionesConInstanciaIniciada() As Integer
        Try
            Dim Texto As String = DimeNombreProceso()
            ' Any failure counts as zero sessions, which lets EstaActivado go on as if no other
            ' session were running.
            Return StrL.Sistema.ClTerminalServer.NumeroProcesos(Texto, True, True)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function DimeNombreProceso() As String
        Try
            Dim n As String = Process.GetCurrentProcess.MainModule.ModuleName
            ' The check passes only for NAME.EXE or NAME.VSHOST.EXE, in any letter case. Anything
            ' else shows the name and ends the whole process through End.
            If Not _NoComprobarNombreInstancia And _NombreArchivoEjecutable <> "" Then

                Dim N2 As String = n.ToUpper
                If N2 = _NombreArchivoEjecutable & ".VSHOST.EXE" Then
                ElseIf N2 = _NombreArchivoEjecutable & ".EXE" Then
                Else
                    MsgBox("Nombre de instancia incorrecto: -" & n & "-")
                    End
                End If

            End If

            ' Only the last extension is removed, so "app.vshost.exe" yields "app.vshost".
            DimeNombreProceso = System.IO.Path.GetFileNameWithoutExtension(n)
        Catch ex As Exception
            Util.MostrarError(ex, "")
            DimeNombreProceso = ""
        End Try

    End Function

    Public Function DimeNumeroInstancias() As Integer
        Try

            Dim processlist As System.Diagnostics.Process() = Process.GetProcessesByName(DimeNombreProceso)
            Return processlist.Length
        Catch ex As Exception
            ' After an error the function falls through and returns the Integer default, 0.
            Util.MostrarError(ex, "")
        End Try
    End Function


    Public Function EstaActivado(Optional ByVal NoMostrarPantallaRegistro As Boolean = False) As Boolean
        Try
            ' Reset first so that every path except the licensed one leaves Producto as DEMO.
            _Producto = "DEMO"

            Dim NumeroInstancias As Integer = DimeNumeroSesionesConInstanciaIniciada()

            Dim NumLicencias As Integer

            If ClRegistro.EstaRegistradoEquipo(_Programa, My.Application.Info.Version.Major, Nothing, NumLicencias, 0, "") Then

                ' The machine needs strictly more licences than other running sessions. With 3
                ' licences and 2 sessions the result is PRO; with 2 and 2 the program shows the
                ' message and ends.
                If NumLicencias > 0 And NumLicencias > NumeroInstancias Then
                    _Producto = "PRO"
                    Return True
                Else

                    Dim Mensaje As String = "Se ha superado el número de licencias de " & _Programa & " en este equipo"
                    Mensaje &= vbCrLf
                    Mensaje &= vbCrLf & " · Nº de licencias activadas en el equipo: " & NumLicencias
                    Mensaje &= vbCrLf & " · Nº de sesiones con instancias de " & Programa & " ejecutándose: " & NumeroInstancias
                    Mensaje &= vbCrLf & "   (sin contar esta sesión)"
                    Mensaje &= vbCrLf
                    Mensaje &= vbCrLf
                    Mensaje &= "(Para iniciar se debe cerrar alguna de las sesiones de TerminalServer en las que se está ejecutando el programa)"
                    MsgBox(Mensaje)
                    End
                End If

            Else
                ' When unregistered, a single other session is enough to end the program, so DEMO
                ' allows only one session at a time.
                If NumeroInstancias >= 1 Then
                    MsgBox("No se pueden ejecutar varias instancias de " & _Programa & " en modo DEMO")
                    End
                End If
                If NoMostrarPantallaRegistro = True Then Return False

                ''Si no es Pro pasa por aquí una vez seleccionado el producto durante el registro

                Return False
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    Public Sub New()
        Try
            _Producto = "DEMO"

        Catch ex As Exception
        End Try

    End Sub
End Class
