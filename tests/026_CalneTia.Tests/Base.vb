''' <summary>
''' An inventory file opened as a user would (the password typed into the prompt, the structure
''' list closed), the rows of a zone, network and SNMP device, and the answers to the windows.
''' </summary>
Public Module Base
    Public Const Clave As String = "clave123"
    Public Const OidTemp As String = "1.3.6.1.4.1.9999.1.0"

    Public Function NuevoArchivo() As String
        Dim carpeta = IO.Path.Combine(IO.Path.GetTempPath(), "CalneTia.Tests", Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(carpeta)
        Return IO.Path.Combine(carpeta, "inventario.db")
    End Function

    ''' <summary>
    ''' Opens the file with a password (none: the prompt is cancelled, as it takes no empty answer);
    ''' the windows seen go to vistos.
    ''' </summary>
    Public Function Abrir(archivo As String, password As String, Optional vistos As List(Of String) = Nothing) As __SnmpDb
        Using d As New Dialogos(Sub(f)
                                    If f.GetType.Name = "XF_Inputbox" AndAlso password = "" Then
                                        CType(Ctl(f, "BCancelar"), Button).PerformClick()
                                    ElseIf f.GetType.Name = "XF_Inputbox" Then
                                        Contestar(f, password)
                                    Else
                                        f.Close()
                                    End If
                                End Sub)
            Dim s As New __SnmpDb(archivo)
            If vistos IsNot Nothing Then vistos.AddRange(d.Vistos)
            Return s
        End Using
    End Function

    ''' <summary>Company E1, branch D1, zone Z1, network LAN and device SW1 read by SNMP at host.</summary>
    Public Sub Alta(s As __SnmpDb, Optional host As String = "127.0.0.1")
        s.Empresas.Nuevo({"Empresa", "Nombre"}, {"E1", "Empresa uno"})
        s.Delegaciones.Nuevo({"Empresa", "Delegacion", "Nombre"}, {"E1", "D1", "Central"})
        s.Zonas.Nuevo({"Empresa", "Delegacion", "Zona", "Nombre"}, {"E1", "D1", "Z1", "Sala de servidores"})
        s.Redes.Nuevo({"Empresa", "Delegacion", "Red", "Nombre", "Rango"}, {"E1", "D1", "LAN", "Red local", "127.0.0.0/8"})
        s.Dispositivos.Nuevo({"Empresa", "Dispositivo", "Nombre", "Delegacion", "Zona", "Red", "SnmpHost", "SnmpComunidad"},
                             {"E1", "SW1", "Switch", "D1", "Z1", "LAN", host, "public"})
    End Sub

    ''' <summary>Panel P1 with a label LTemp whose Text is the SNMP sensor TEMP of SW1, written as valor.</summary>
    Public Sub PanelSnmp(s As __SnmpDb, valor As String)
        s.Snmps.Nuevo({"Empresa", "Dispositivo", "Snmp", "Nombre", "Version", "OID"}, {"E1", "SW1", "TEMP", "Temperatura", 2, OidTemp})
        s.Paneles.Nuevo({"Panel", "Nombre"}, {"P1", "Sala"})
        s.Controles.Nuevo({"Panel", "Control", "Nombre", "TipoControl"}, {"P1", "LTemp", "Temperatura", "Label"})
        s.Propiedades.Nuevo({"Panel", "Control", "Propiedad", "Nombre", "Empresa", "Dispositivo", "TipoSensor", "Sensor", "Valor", "ValorError"},
                            {"P1", "LTemp", "Text", "Temperatura", "E1", "SW1", "Snmp", "TEMP", valor, "sin lectura"})
    End Sub

    Public Function Ctl(f As Control, nombre As String) As Control
        Return f.Controls.Find(nombre, True)(0)
    End Function

    Public Sub Contestar(f As Form, texto As String)
        Ctl(f, "TRespuesta").Text = texto
        CType(Ctl(f, "BAceptar"), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' While it lives, hands every modal window to Responder (once each); message boxes get
    ''' Respuesta. Their titles and texts are kept in Vistos.
    ''' </summary>
    Public Class Dialogos
        Implements IDisposable
        Private ReadOnly _t As New Timer With {.Interval = 100}
        Private ReadOnly _vistos As New HashSet(Of Form)
        Public Property Respuesta As DialogResult = DialogResult.OK
        Public ReadOnly Vistos As New List(Of String)
        Private ReadOnly _responder As Action(Of Form)

        Public Sub New(Optional responder As Action(Of Form) = Nothing)
            _responder = If(responder, Sub(f) f.Close())
            AddHandler _t.Tick, AddressOf Atender
            _t.Start()
        End Sub

        Private Sub Atender(sender As Object, e As EventArgs)
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If Not f.Modal OrElse Not _vistos.Add(f) Then Continue For
                If f.GetType.Name = "MessageBoxForm" Then
                    Dim campos = f.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Vistos.Add(String.Join(" ", campos.Where(Function(c) c.FieldType Is GetType(String)).Select(Function(c) CStr(c.GetValue(f)))))
                    f.DialogResult = Respuesta
                    f.Close()
                Else
                    Vistos.Add(f.GetType.Name)
                    Dim r = _responder
                    f.BeginInvoke(Sub() r(f))
                End If
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            _t.Dispose()
        End Sub
    End Class
End Module
