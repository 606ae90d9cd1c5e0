Namespace StrL.WS_STR
    ''' <summary>
    ''' The client of the vendor's web service WS_STR (data, mail and usage registration). Its
    ''' members are those that the parts call.
    ''' </summary>
    Partial Public Class WS_StrDatos
    End Class
End Namespace
