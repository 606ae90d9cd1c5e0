' Checks that a logger obtained from LoggerManager after the log4net factory is selected delivers
' each call to a log4net MemoryAppender with its level, formatted text, logger name and exception.
' It also checks that a blank message, a null message, or an error call without an exception
' records nothing. Each test calls Registrar, so its assertions read a new appender.
Imports JalriLix
Imports log4net.Appender
Imports log4net.Core

' ValroLio's path: LoggerManager.SetCurrent(New Log4NetLoggerFactory) then GetLogger(Of T).
Public Class LoggerTests

    Private Shared Function Registrar() As (Logger As ILogger, Memoria As MemoryAppender)
        LoggerManager.SetCurrent(New Log4NetLoggerFactory())
        Dim memoria As New MemoryAppender()
        ' BasicConfigurator attaches the appender to log4net's root, so the logger named after
        ' LoggerTests reaches it.
        log4net.Config.BasicConfigurator.Configure(memoria)
        Return (LoggerManager.GetLogger(Of LoggerTests)(), memoria)
    End Function

    <Fact>
    Public Sub LosMensajesLleganConSuNivel()
        Dim r = Registrar()
        r.Logger.LogInfo("fichajes {0}", 3)
        r.Logger.LogError("fallo", New InvalidOperationException("x"))
        r.Logger.LogWarning("aviso")
        Dim ev = r.Memoria.GetEvents()
        Assert.Equal({Level.Info, Level.Error, Level.Warn}, ev.Select(Function(e) e.Level).ToArray())
        Assert.Equal("fichajes 3", ev(0).RenderedMessage)
        Assert.Equal(GetType(LoggerTests).FullName, ev(0).LoggerName)
        Assert.IsType(Of InvalidOperationException)(ev(1).ExceptionObject)
    End Sub

    <Fact>
    Public Sub SinMensajeOSinExcepcionNoSeRegistra()
        Dim r = Registrar()
        r.Logger.LogDebug("  ")
        r.Logger.LogFatal(Nothing, New Exception())
        r.Logger.LogError("sin excepción", CType(Nothing, Exception))
        Assert.Empty(r.Memoria.GetEvents())
    End Sub

End Class
