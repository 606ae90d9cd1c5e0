Imports System.Net.Mail

Namespace SL
    ''' <summary>
    ''' An SMTP client with the program's mailSettings (.config) applied: Mono's SmtpClient reads no
    ''' delivery method from the .config, so a pickup directory set there is applied here, as .NET
    ''' does, whatever server the caller names.
    ''' </summary>
    Public Module ClienteSmtp
        Public Function NuevoClienteSmtp(Optional servidor As String = "", Optional puerto As Integer = 0) As SmtpClient
            Dim c As SmtpClient = If(String.IsNullOrWhiteSpace(servidor), New SmtpClient, New SmtpClient(servidor.Trim))
            If puerto > 0 Then c.Port = puerto
            ' Read from the program's .config file itself each time (a section cached by the runtime may
            ' come from another file once a configuration has been saved and refreshed).
            Dim mapa As New Configuration.ExeConfigurationFileMap With {.ExeConfigFilename = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile}
            Dim cfg = TryCast(Configuration.ConfigurationManager.OpenMappedExeConfiguration(mapa, Configuration.ConfigurationUserLevel.None).GetSection("system.net/mailSettings/smtp"), Net.Configuration.SmtpSection)
            If cfg IsNot Nothing AndAlso cfg.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory Then
                c.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                c.PickupDirectoryLocation = cfg.SpecifiedPickupDirectory.PickupDirectoryLocation
                IO.Directory.CreateDirectory(c.PickupDirectoryLocation)
            End If
            Return c
        End Function
    End Module
End Namespace
