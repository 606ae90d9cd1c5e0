' Declares one completion-handler delegate per operation of the WS_STR web service proxy, for use
' with its asynchronous calls. Each delegate takes the sender as Object and its own typed
' completion-arguments class, so a handler written for one operation cannot be attached to another
' operation's completion event. The delegates hold no state and impose no call order. Any code
' that subscribes with AddHandler or Handles depends on these exact signatures, so renaming a
' delegate or changing its argument type breaks every subscriber.
Option Strict On
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace StrTrazabilidad.WS_STR
    
    ''' <summary>
    ''' HelloWorld is the only operation here without a prefix, and its handler receives
    ''' HelloWorldCompletedEventArgs, unlike the prefixed groups below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub HelloWorldCompletedEventHandler(ByVal sender As Object, ByVal e As HelloWorldCompletedEventArgs)
    
    ''' <summary>
    ''' STRDB_EjecutarSql, STRDB_Ejecutar and STRDB_EjecutarInserts are three separate operations,
    ''' each with its own delegate and arguments class. A handler for one cannot be reused for the
    ''' others without changing its parameter type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_EjecutarSqlCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarSqlCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_DimeSchemaTableCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeSchemaTableCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_DimeSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeSchemaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_DimeRegistrosCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeRegistrosCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_DimeDTCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_DimeDTCompletedEventArgs)
    
    ''' <summary>
    ''' STRDB_NuevoRegistro is distinct from STRDB_Nuevo further down; the two completion events are
    ''' not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_NuevoRegistroCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_NuevoRegistroCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_ConectarCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_ConectarCompletedEventArgs)
    
    ''' <summary>
    ''' The STRDB_ delegates above this point and STRDB_Nuevo, STRDB_Insert, STRDB_Ejecutar and
    ''' STRDB_EjecutarInserts below all follow the same pattern. Only the arguments type carried in
    ''' e differs between them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_RegistrarUsoAplicacionCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_RegistrarUsoAplicacionCompletedEventArgs)
    
    ''' <summary>
    ''' The ENV_ group starts here. ENV_DimeFecha and ENV_DimeFechaHora are separate operations,
    ''' each with its own arguments class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ENV_DimeFechaCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeFechaCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ENV_DimeFechaHoraCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeFechaHoraCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ENV_DimeNombreServidorCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeNombreServidorCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ENV_DimeUsuarioCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeUsuarioCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ENV_DimeVersionSistemaOperativoCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeVersionSistemaOperativoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub ENV_DimeDominioCompletedEventHandler(ByVal sender As Object, ByVal e As ENV_DimeDominioCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_NuevoCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_NuevoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_InsertCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_InsertCompletedEventArgs)
    
    ''' <summary>
    ''' MAIL_Nuevo and MAIL_Enviar have independent completion events, so a subscriber needs a
    ''' separate handler for each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub MAIL_NuevoCompletedEventHandler(ByVal sender As Object, ByVal e As MAIL_NuevoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub MAIL_EnviarCompletedEventHandler(ByVal sender As Object, ByVal e As MAIL_EnviarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_EjecutarCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_EjecutarInsertsCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_EjecutarInsertsCompletedEventArgs)
    
    ''' <summary>
    ''' The two STRDB_XML_ operations close the list, following the same sender-plus-typed-arguments
    ''' shape as every delegate above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_XML_DimeContenidoCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_XML_DimeContenidoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub STRDB_XML_ImportarDatosCompletedEventHandler(ByVal sender As Object, ByVal e As STRDB_XML_ImportarDatosCompletedEventArgs)
    
End Namespace
