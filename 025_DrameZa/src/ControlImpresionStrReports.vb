''' <summary>
''' The report library under its COM name (CreateObject("STRReports.ControlImpresionStrReports")):
''' it works on the report database of the program's configuration (DorreRo.cfg) through
''' ControlImpresion.
''' </summary>
<System.Runtime.InteropServices.ProgId("STRReports.ControlImpresionStrReports")>
Public Class ControlImpresionStrReports
    Private _Control As ControlImpresion

    Private Function Control() As ControlImpresion
        If _Control Is Nothing Then
            Dim DB As SW.__DB = Nothing
            LeerConfiguracion()
            If Not IniciarBaseDatos(DB, Gl_Configuracion, Nothing) Then Throw New InvalidOperationException("No se pudo iniciar la base de datos de informes: " & Gl_Configuracion)
            _Control = New ControlImpresion(DB)
        End If
        Return _Control
    End Function

    ''' <summary>Opens the designer; a report of 0 or "" opens none.</summary>
    Public Function MostrarGeneradorInformes(Optional ByVal Informe As Object = "") As Boolean
        Dim Codigo As String = If(Informe Is Nothing OrElse Informe.ToString = "0", "", Informe.ToString)
        Return Control.MostrarGeneradorInformes(Codigo)
    End Function

    ''' <summary>
    ''' Prints a report for a condition. With NoFinalizarImpresion it is only queued, and printed
    ''' with the next report that is not, or by FinalizarAplicacion.
    ''' </summary>
    Public Function Imprimir(ByVal Informe As String, ByVal Condicion As String, Optional ByVal MostrarEstado As Boolean = True,
                             Optional ByVal ImpresoraForzada As String = "", Optional ByVal VistaPrevia As Boolean = False,
                             Optional ByVal NoFinalizarImpresion As Boolean = False) As Boolean
        If Not Control.NuevoDocumento(Informe, Condicion) Then Return False
        If NoFinalizarImpresion Then Return True
        Dim Conf As New ControlImpresion.ConfiguracionImpresion With {.MostrarEstado = MostrarEstado, .Impresora = ImpresoraForzada, .VistaPrevia = VistaPrevia}
        Return Control.ImprimeDocumentos(Conf)
    End Function

    ''' <summary>Prints what is still queued and lets the connection go.</summary>
    Public Sub FinalizarAplicacion()
        If _Control Is Nothing Then Return
        _Control.ImprimeDocumentos(New ControlImpresion.ConfiguracionImpresion With {.MostrarEstado = True})
        _Control = Nothing
    End Sub
End Class
