' Opens the generic record editor on TB_FPAGO to create a payment method and returns the editor's
' result, or False after an error is shown.
Imports System.Data.SqlClient
Namespace StrTrazabilidad.StrT
Partial Public Class Datos
    Partial Public Class FormasPago

        Public Shared Function PantallaNueva() As Boolean
            Try
                Dim SQL As String = "SELECT * FROM TB_FPAGO"
                Dim F As New SW.FEdRegistro
                Return F.NuevoRegistro(_Sesion.Db, SQL, "Nueva forma de pago")
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Function

    End Class
End Class
End Namespace
