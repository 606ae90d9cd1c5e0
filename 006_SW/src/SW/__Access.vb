Namespace SW
''' <summary>
''' Access (.mdb) databases: compact and repair through the Jet engine's COM object
''' (JRO.JetEngine), a Windows component. Where it is not installed (any system but Windows with
''' Access' engine) both say so and change nothing.
''' </summary>
Public Class __Access

    Public Const MotorJet As String = "JRO.JetEngine"

    ''' <summary>
    ''' Compacts archivo (asked for when empty) into destino, or in place when destino is empty.
    ''' Returns the compacted file, or "" when nothing was done.
    ''' </summary>
    Public Shared Function __CompactarBaseDatos(archivo As String, Optional destino As String = "", Optional password As String = "") As String
        If archivo = "" Then archivo = Util.FormAbrirArchivo("Base de datos Access", "", "Access|*.mdb")
        If archivo = "" Then Return ""
        If Not IO.File.Exists(archivo) Then
            Util.DarMensaje("No existe el archivo" & vbCrLf & archivo)
            Return ""
        End If
        Dim tipo As Type = Nothing
        Try
            tipo = Type.GetTypeFromProgID(MotorJet)
        Catch ex As NotImplementedException
            ' Mono has no COM registry.
        End Try
        If tipo Is Nothing Then
            Util.DarMensaje("El motor de Access (" & MotorJet & ") no está instalado en este equipo")
            Return ""
        End If
        Dim temporal As String = IO.Path.Combine(IO.Path.GetDirectoryName(archivo), IO.Path.GetFileNameWithoutExtension(archivo) & "_compactada.mdb")
        Dim clave As String = If(password = "", "", ";Jet OLEDB:Database Password=" & password)
        Dim motor As Object = Activator.CreateInstance(tipo)
        motor.CompactDatabase("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & archivo & clave,
                              "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & temporal & clave)
        If destino = "" Then destino = archivo
        IO.File.Copy(temporal, destino, True)
        IO.File.Delete(temporal)
        Return destino
    End Function

    ''' <summary>Repairs archivo (asked for when empty): the Jet engine repairs while it compacts.</summary>
    Public Shared Function __RepararBaseDatos(archivo As String, Optional password As String = "") As Boolean
        Return __CompactarBaseDatos(archivo, "", password) <> ""
    End Function

End Class
End Namespace
