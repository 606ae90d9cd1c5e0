Imports System.IO

Namespace StrConfig
''' <summary>
''' Settings of an application (and environment) kept as "key=value" lines in a file
''' &lt;folder&gt;\&lt;App&gt;[_&lt;Env&gt;].ini, the folder being directorioIni or the program's folder.
''' LeerClave reads a key and, when asked, writes the default for a key that is missing.
''' </summary>
Public Class __Config
    Public ReadOnly Property App As String
    Public ReadOnly Property Env As String
    Public ReadOnly Property ArchivoSQL As String
    Public ReadOnly Property Archivo As String
    Private ReadOnly _valores As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Public Sub New(app As String, Optional entorno As String = "", Optional archivoSQL As String = "", Optional directorioIni As String = "", Optional db As Object = Nothing)
        Me.App = If(app, "")
        Me.Env = If(entorno, "")
        Me.ArchivoSQL = If(archivoSQL, "")
        Dim carpeta = If(String.IsNullOrWhiteSpace(directorioIni), SL.Sistema.Programa.carpeta(), directorioIni)
        If carpeta.EndsWith(".ini", StringComparison.OrdinalIgnoreCase) Then
            Archivo = carpeta
        Else
            Archivo = Path.Combine(carpeta, Me.App & If(Me.Env = "", "", "_" & Me.Env) & ".ini")
        End If
        If File.Exists(Archivo) Then
            For Each linea In File.ReadAllLines(Archivo)
                Dim p = linea.IndexOf("="c)
                If p > 0 AndAlso Not linea.TrimStart.StartsWith(";") Then _valores(linea.Substring(0, p).Trim) = linea.Substring(p + 1)
            Next
        End If
    End Sub

    ''' <summary>The key's value; porDefecto when it is missing, which with crearSiNoExiste is also written to the file.</summary>
    Public Function LeerClave(clave As String, Optional porDefecto As String = "", Optional crearSiNoExiste As Boolean = False) As String
        Dim v As String = Nothing
        If _valores.TryGetValue(clave, v) Then Return v
        If crearSiNoExiste Then GrabarClave(clave, porDefecto)
        Return porDefecto
    End Function

    ''' <summary>The keys and values read or written so far, in file order.</summary>
    Public ReadOnly Property Claves As IReadOnlyDictionary(Of String, String)
        Get
            Return _valores
        End Get
    End Property

    ''' <summary>A new settings window over this file's keys (the caller shows it).</summary>
    Public ReadOnly Property frmConfiguracion As FConfiguracion
        Get
            Return New FConfiguracion(Me)
        End Get
    End Property

    ''' <summary>Replaces every key by the given ones and writes the file; False when it cannot be written.</summary>
    Public Function GrabarClaves(valores As IEnumerable(Of KeyValuePair(Of String, String))) As Boolean
        Dim lista = valores.ToList
        _valores.Clear()
        For Each kv In lista
            _valores(kv.Key) = If(kv.Value, "")
        Next
        Return Escribir()
    End Function

    ''' <summary>Sets the key and writes the file; False when it cannot be written.</summary>
    Public Function GrabarClave(clave As String, valor As String) As Boolean
        _valores(clave) = If(valor, "")
        Return Escribir()
    End Function

    Private Function Escribir() As Boolean
        Try
            Dim carpeta = Path.GetDirectoryName(Archivo)
            If carpeta <> "" AndAlso Not Directory.Exists(carpeta) Then Directory.CreateDirectory(carpeta)
            File.WriteAllLines(Archivo, _valores.Select(Function(kv) kv.Key & "=" & kv.Value))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
End Namespace
