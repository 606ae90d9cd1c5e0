''' <summary>
''' Zone master for table T_Zonas, keyed by Empresa, Delegacion and Zona, that blocks deletion while
''' the zone still has devices. Both delete overrides call PuedoBorrar first, and PuedoBorrar counts
''' matching device rows through NumeroDispositivos.
''' </summary>
Public Class __Zonas
    Inherits NorsaNia.__Maestro

    Private _Cnn As __SnmpDb

    Sub New(ByVal Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Zonas", NorsaNia.__Maestro.Crear_DD("T_Zonas", "Z", "", "Empresa,Delegacion,Zona", "Nombre",
                                                              "UsuarioCrea", "FechaCrea",
                                                              "UsuarioModifica", "FechaModifica",
                                                              "UsuarioAnulacion", "FechaAnulacion",
                                                              "Observaciones", True, 25))
        _Cnn = Cnn
    End Sub

    ''' <summary>
    ''' An empty code returns False without a query, while any non-zero device count throws, so True
    ''' means no devices were found.
    ''' </summary>
    Private Function PuedoBorrar(ByVal codigo As String) As Boolean
        If codigo = "" Then Return False
        Dim _NumeroDispositivos = NumeroDispositivos(codigo)
        If _NumeroDispositivos <> 0 Then Throw New Exception("Existen dispositivos en la zona " + codigo)
        Return True
    End Function

    Public Overrides Function BorrarWin(ByVal Codigo As String, Optional ByVal Preguntar As Boolean = True) As Boolean
        Try
            If PuedoBorrar(Codigo) Then Return MyBase.BorrarWin(Codigo, Preguntar)
            Return False
        Catch ex As Exception
            ' This catches the devices exception and also any failure from the base delete, shows
            ' the full exception text, and returns False.
            MsgBox("No se puede borrar la zona:" + vbCrLf + ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' There is no Try here, so the exception from PuedoBorrar reaches the caller instead of a
    ''' message box.
    ''' </summary>
    Public Overrides Function Borrar(ByVal Codigo As String) As Boolean
        If PuedoBorrar(Codigo) Then
            Return MyBase.Borrar(Codigo)
        End If
        Return False
    End Function

    Private Function NumeroDispositivos(ByVal codigo As String) As Integer
        ' The zone's own key condition filters the Dispositivos rows. For example, three matching
        ' rows give 3, and a missing table or zero rows give 0.
        Dim consulta As String = Me.Condicion(codigo, False)
        Dim datos As DataTable = _Cnn.Dispositivos.DataTable("*", consulta, "{CampoCodigo}", False, False)
        If datos Is Nothing OrElse datos.Rows.Count = 0 Then Return 0
        Return datos.Rows.Count
    End Function

End Class
