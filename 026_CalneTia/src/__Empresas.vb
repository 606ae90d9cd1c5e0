''' <summary>
''' Wraps table T_Empresas and blocks deleting a company while anything still hangs off it.
''' PuedoBorrar counts matching rows in delegaciones, redes, zonas and dispositivos, in that order.
''' It uses this class's condition for the company code and throws at the first non-empty table.
''' BorrarWin shows that exception as a message, while Borrar lets it propagate.
''' </summary>
Public Class __Empresas : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Empresas",
                   NorsaNia.__Maestro.Crear_DD("T_Empresas", "E", "", "Empresa", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 10),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
    ''' <summary>
    ''' An empty code returns False without any query. Unlike the delegation checks, these messages
    ''' do not include the code.
    ''' </summary>
    Private Function PuedoBorrar(codigo As String) As Boolean
        Dim n As Integer
        If codigo = "" Then Return False
        n = NumeroDelegaciones(codigo)
        If n <> 0 Then Throw New Exception("Existen delegaciones en la empresa")
        n = NumeroRedes(codigo)
        If n <> 0 Then Throw New Exception("Existen redes en la empresa")
        n = NumeroZonas(codigo)
        If n <> 0 Then Throw New Exception("Existen zonas en la empresa")
        n = NumeroDispositivos(codigo)
        If n <> 0 Then Throw New Exception("Existen dispositivos en la empresa")
        Return True
    End Function
    ''' <summary>
    ''' Once the checks pass, confirmation and deletion are left to the base BorrarWin, with
    ''' Preguntar passed on as given.
    ''' </summary>
    Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
        Try
            If PuedoBorrar(Codigo) Then
                Return MyBase.BorrarWin(Codigo, Preguntar)
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("No se puede borrar la empresa:" & vbCrLf & ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' No MsgBox here: a failing check reaches the caller as an exception.
    ''' </summary>
    Public Overrides Function Borrar(Codigo As String) As Boolean
        If Not PuedoBorrar(Codigo) Then Return False
        Return MyBase.Borrar(Codigo)
    End Function
    ''' <summary>
    ''' Loads all matching delegation rows just to count them; Nothing counts as 0, as in the other
    ''' Numero functions below.
    ''' </summary>
    Private Function NumeroDelegaciones(codigo As String) As Integer
        Dim condi As String, dt As DataTable
        condi = Condicion(codigo)
        dt = _Cnn.Delegaciones.DataTable("*", condi, "{CampoCodigo}", False, False)
        Return If(dt Is Nothing OrElse dt.Rows.Count = 0, 0, dt.Rows.Count)
    End Function
    Private Function NumeroRedes(codigo As String) As Integer
        Dim condi As String, dt As DataTable
        condi = Condicion(codigo)
        dt = _Cnn.Redes.DataTable("*", condi, "{CampoCodigo}", False, False)
        Return If(dt Is Nothing OrElse dt.Rows.Count = 0, 0, dt.Rows.Count)
    End Function
    Private Function NumeroZonas(codigo As String) As Integer
        Dim condi As String, dt As DataTable
        condi = Condicion(codigo)
        dt = _Cnn.Zonas.DataTable("*", condi, "{CampoCodigo}", False, False)
        Return If(dt Is Nothing OrElse dt.Rows.Count = 0, 0, dt.Rows.Count)
    End Function
    Private Function NumeroDispositivos(codigo As String) As Integer
        Dim condi As String, dt As DataTable
        condi = Condicion(codigo)
        dt = _Cnn.Dispositivos.DataTable("*", condi, "{CampoCodigo}", False, False)
        Return If(dt Is Nothing OrElse dt.Rows.Count = 0, 0, dt.Rows.Count)
    End Function
End Class
