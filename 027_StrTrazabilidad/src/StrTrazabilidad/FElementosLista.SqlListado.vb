' Fills the placeholders of a listing SQL template with the table name and the last applied
' filter, then applies a format string to the grid.
Namespace StrTrazabilidad
Partial Public Class FElementosLista
    Inherits System.Windows.Forms.Form

    Public WithEvents TCodPedidoDepo As TextBox
    Public WithEvents Label67 As Label
    Public WithEvents BOrigenProceso As Button
    Public WithEvents TOrigenProceso As TextBox
    Public WithEvents Label70 As Label
    Public WithEvents BOrigenTipoTransf As Button
    Public WithEvents TOrigenTipoTransf As TextBox
    Public WithEvents Label71 As Label
    Public WithEvents BDestinoProceso As Button
    Public WithEvents TDestinoProceso As TextBox
    Public WithEvents Label69 As Label
    Public WithEvents BDestinoTipoTransf As Button
    Public WithEvents TDestinoTipoTransf As TextBox
    Public WithEvents Label68 As Label

    ''' <summary>
    ''' The caller's SSQL is rewritten in place; on any exception the error is shown and the
    ''' function falls through to the Boolean default, False.
    ''' </summary>
    Public Function CorrigeSqlListado(ByRef SSQL As String, Formatos_DS As String) As Boolean
        Try
            SSQL = SSQL.Replace("{P}", DimeTabla)
            SSQL = SSQL.Replace("{Filtro}", _UltimoFiltro)
            ' With no filter {WFiltro} vanishes; a filter "A=1" becomes " WHERE A=1".
            If _UltimoFiltro = "" Then
                SSQL = SSQL.Replace("{WFiltro}", "")
            Else
                SSQL = SSQL.Replace("{WFiltro}", " WHERE " & _UltimoFiltro)
            End If
            ' Runs only after every replacement succeeds.
            _StrGrid.PonFormato(Formatos_DS)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

End Class
End Namespace
