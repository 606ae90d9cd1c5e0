''' <summary>
''' Shows a passing notice (DevExpress alert window) over a form: caption, text and an optional
''' line that reacts to the click handler, for duracion milliseconds at the corner ubicacion.
''' </summary>
Public Class __XtraAlerta

    Public Shared Function sh_mostrar(formulario As Form, titulo As String, texto As String, Optional textoResaltado As String = "",
                                      Optional imagen As Image = Nothing, Optional alPulsar As DevExpress.XtraBars.Alerter.AlertClickEventHandler = Nothing,
                                      Optional duracion As Integer = 5000,
                                      Optional ubicacion As DevExpress.XtraBars.Alerter.AlertFormLocation = DevExpress.XtraBars.Alerter.AlertFormLocation.BottomRight) As Boolean
        Try
            Dim alerta As New DevExpress.XtraBars.Alerter.AlertControl()
            alerta.AutoFormDelay = duracion
            alerta.FormLocation = ubicacion
            If alPulsar IsNot Nothing Then AddHandler alerta.AlertClick, alPulsar
            alerta.Show(formulario, titulo, texto, textoResaltado, imagen)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

End Class
