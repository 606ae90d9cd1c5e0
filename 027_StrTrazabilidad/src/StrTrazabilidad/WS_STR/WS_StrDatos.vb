' Calls the WS_STR web service over SOAP. WS_StrDatos builds on SoapHttpClientProtocol, and each
' of its methods hands the operation name and its arguments to Invoke, then casts the first
' element of the reply to the declared return type. The constructor must set Url before any call
' is made. The *CompletedEventArgs classes carry the reply array of an asynchronous call. Their
' Result property first throws the stored error or cancellation, and only then returns the reply's
' first element.
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace StrTrazabilidad.WS_STR
    ''' <summary>
    ''' Client of the WS_STR web service (ws_strDatos.asmx): the proxy class that the web reference
    ''' of Reference.vb stands for, with the calls the program makes. Its address is the setting
    ''' StrTrazabilidad_WS_STR_WS_StrDatos (the service's stand-in runs on this machine).
    ''' </summary>
    <WebServiceBinding(Name:="WS_StrDatosSoap", [Namespace]:="http://tempuri.org/")>
    Partial Public Class WS_StrDatos
        Inherits SoapHttpClientProtocol

        ''' <summary>
        ''' The base constructor runs first, then Url is read from the setting. A change to the
        ''' setting therefore reaches only instances created afterwards, not ones already built.
        ''' </summary>
        Public Sub New()
            Url = My.Settings.StrTrazabilidad_WS_STR_WS_StrDatos
        End Sub

        ''' <summary>
        ''' The SOAP action string goes into the SOAPAction header of the request. It must match the
        ''' action the service declares for the operation, or the service will not route the call.
        ''' </summary>
        <SoapDocumentMethod("http://tempuri.org/HelloWorld")>
        Public Function HelloWorld() As String
            ' Invoke finds the method's SOAP metadata by the name given, so that name and the
            ' function name must stay identical. It blocks until the reply arrives, and a SOAP
            ' fault from the service comes back as a SoapException. Element 0 of the returned
            ' array is the operation's return value.
            Return CStr(Invoke("HelloWorld", New Object() {})(0))
        End Function

        ''' <summary>The rows of a query run by the service on the connection given.</summary>
        <SoapDocumentMethod("http://tempuri.org/STRDB_DimeDT")>
        Public Function STRDB_DimeDT(SQL As String, TipoConexion As Integer, CadenaConexion As String) As DataTable
            ' The DataTable is rebuilt from the XML in the reply. If the reply holds another type,
            ' CType throws an InvalidCastException instead of returning Nothing.
            Return CType(Invoke("STRDB_DimeDT", New Object() {SQL, TipoConexion, CadenaConexion})(0), DataTable)
        End Function

        ''' <summary>The first value of a query run by the service, as text.</summary>
        <SoapDocumentMethod("http://tempuri.org/STRDB_DimeRegistros")>
        Public Function STRDB_DimeRegistros(SQL As String, TipoConexion As Integer, CadenaConexion As String) As String
            ' The arguments go in the same order as the function's parameters, because Invoke
            ' serializes them by position against the method's signature. Swapping TipoConexion
            ' and CadenaConexion here would send each to the wrong element.
            Return CStr(Invoke("STRDB_DimeRegistros", New Object() {SQL, TipoConexion, CadenaConexion})(0))
        End Function

        ''' <summary>Runs a statement on the service: the rows it touched, or the error's text.</summary>
        <SoapDocumentMethod("http://tempuri.org/STRDB_EjecutarSql")>
        Public Function STRDB_EjecutarSql(SQL As String, TipoConexion As Integer, CadenaConexion As String, Aplicacion As String, Usuario As String, Equipo As String, Observacion As String) As String
            ' Aplicacion, Usuario, Equipo and Observacion travel with the statement on every call.
            ' Callers get back a string that can be a count or an error text, so they must tell
            ' the two apart themselves.
            Return CStr(Invoke("STRDB_EjecutarSql", New Object() {SQL, TipoConexion, CadenaConexion, Aplicacion, Usuario, Equipo, Observacion})(0))
        End Function

        ''' <summary>Sends a mail through the service: empty when sent, else the error's text.</summary>
        <SoapDocumentMethod("http://tempuri.org/MAIL_Enviar")>
        Public Function MAIL_Enviar(Aplicacion As String, ServidorSmtp As String, De As String, Para As String, Asunto As String, Texto As String,
                                    Optional CC As String = "", Optional CCO As String = "", Optional Adjuntos As String = "",
                                    Optional Html As Boolean = False, Optional Prioridad As Integer = 0, Optional Autenticar As Boolean = False,
                                    Optional Puerto As Integer = 25, Optional Ssl As Boolean = False, Optional Usuario As String = "",
                                    Optional Password As String = "", Optional ConfirmarLectura As Boolean = False) As String
            ' The optional parameters are always sent, with their defaults filled in by the
            ' caller's compiled call. For example, a call giving only the first six arguments
            ' still sends Puerto 25, Ssl False and empty CC, CCO and Adjuntos. The array order
            ' must match the signature exactly.
            Return CStr(Invoke("MAIL_Enviar", New Object() {Aplicacion, ServidorSmtp, De, Para, Asunto, Texto, CC, CCO, Adjuntos, Html, Prioridad,
                                                          Autenticar, Puerto, Ssl, Usuario, Password, ConfirmarLectura})(0))
        End Function
    End Class

    ''' <summary>The result of an asynchronous call of the service, for the handlers of Reference.vb.</summary>
    Public MustInherit Class WS_StrDatosCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        ''' <summary>
        ''' The constructor fills this once with the reply array, and it never changes afterwards.
        ''' </summary>
        Private ReadOnly _results() As Object

        ''' <summary>
        ''' The constructor is Protected, so only the operation-specific subclasses below can create
        ''' these arguments.
        ''' </summary>
        Protected Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(exception, cancelled, userState)
            _results = results
        End Sub

        ''' <summary>
        ''' The result is typed Object, so each handler casts it to the operation's own return type.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                ' When the call failed, this throws a TargetInvocationException wrapping Error;
                ' when it was cancelled, it throws an InvalidOperationException. So the line below
                ' runs only after a successful call.
                RaiseExceptionIfNecessary()
                ' Element 0 is the operation's return value, the same element the synchronous
                ' methods read.
                Return _results(0)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Each subclass adds only a name for its operation. Its Friend constructor means only this
    ''' assembly can build one.
    ''' </summary>
    Public Class HelloWorldCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_EjecutarSqlCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_DimeSchemaTableCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_DimeSchemaCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_DimeRegistrosCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Result here holds the DataTable, which the handler must cast just as STRDB_DimeDT does.
    ''' </summary>
    Public Class STRDB_DimeDTCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_NuevoRegistroCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_ConectarCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_RegistrarUsoAplicacionCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class ENV_DimeFechaCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class ENV_DimeFechaHoraCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class ENV_DimeNombreServidorCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class ENV_DimeUsuarioCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class ENV_DimeVersionSistemaOperativoCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class ENV_DimeDominioCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_NuevoCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_InsertCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class MAIL_NuevoCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' Result here is the text MAIL_Enviar returns: empty when the mail was sent, otherwise the
    ''' error.
    ''' </summary>
    Public Class MAIL_EnviarCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_EjecutarCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_EjecutarInsertsCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    Public Class STRDB_XML_DimeContenidoCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class

    ''' <summary>
    ''' This is the last of the subclasses; it forwards all four arguments unchanged to the shared
    ''' base.
    ''' </summary>
    Public Class STRDB_XML_ImportarDatosCompletedEventArgs
        Inherits WS_StrDatosCompletedEventArgs
        Friend Sub New(results() As Object, exception As Exception, cancelled As Boolean, userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
    End Class
End Namespace
