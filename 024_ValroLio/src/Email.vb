Imports JalriLix

Public Class Email

    'Variables públicas de la clase para parámetros que no son obligatorios
    Public SmtpServer As String
    Public Property mailFrom As String
    Public Property mailTo As String
    Public Property mailCC As String = ""
    Public Property mailCCO As String = ""
    Public Property Subject As String
    Public Property Body As String
    Public Property BodyEncoding As Text.Encoding = Nothing
    Public Property BodyHTML As Boolean = False
    Public Property Attachments As String = ""
    Public Property MessageByDest As Boolean = False

    'Variables privadas de la clase utilizadas para la configuración de log4net (logear el error en caso de que así se haya definido)
    Private _SystemConfiguration As System.Configuration.Configuration = Nothing
    Private ReadOnly Property ConfigFilePath() As String
        Get
            If _SystemConfiguration Is Nothing Then
                _SystemConfiguration = System.Configuration.ConfigurationManager.OpenExeConfiguration(System.Configuration.ConfigurationUserLevel.None)
            End If
            Return _SystemConfiguration.FilePath
        End Get
    End Property
    Private _Log As JalriLix.ILogger
    Private Property Log As JalriLix.ILogger
        Get
            ' When no logger was assigned, a log4net factory is installed as the current one and a
            ' logger for Email is created on first use.
            If _Log Is Nothing Then
                LoggerManager.SetCurrent(New Log4NetLoggerFactory)
                _Log = LoggerManager.GetLogger(Of Email)()
            End If
            Return _Log
        End Get
        Set(value As JalriLix.ILogger)
            _Log = value
        End Set
    End Property

    ''' <summary>
    ''' Función que inicializa la configuración del log (log4net).
    ''' </summary>
    Private Sub IniLog()

        'Configuración del xml que contiene los parámetros de configuración de log4net
        log4net.Config.XmlConfigurator.Configure(New System.IO.FileInfo(ConfigFilePath))

    End Sub

    ''' <summary>
    ''' Constructor de la clase Email
    ''' </summary>
    Public Sub New(Log_ As JalriLix.ILogger)
        ' log4net is configured from the executable's config file before any logger is used.
        IniLog()
        ' Passing Nothing is allowed: the Log getter then creates a log4net logger on demand.
        Log = Log_
    End Sub

    ''' <summary>
    ''' Función que envía un Email a la dirección indicada en la propiedad "mailTo", con el asunto indicado en la propiedad "Subject"
    ''' y cuyo contenido se especifica en la propiedad "Body".
    ''' </summary>
    Public Sub Enviar(Optional ByVal bMostrarError As Boolean = False)
        ' Errors are never rethrown. Callers learn of a failure only through the log and, when
        ' bMostrarError is True, a shown message.
        Try
            Dim oSLEmail As New SL.__Email(SmtpServer, mailFrom, 25, False, "", "", False)
            oSLEmail.Enviar(mailTo, Subject, Body, mailCC, mailCCO, Attachments, BodyHTML, BodyEncoding, MessageByDest)
        Catch ex As Exception
            Log.LogError("ValroLio.Email.Enviar - Error", ex)
            If bMostrarError Then SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
