''' <summary>
''' Wraps table T_Delegaciones and refuses to delete a delegation that redes, zonas or dispositivos
''' still reference. Both delete paths go through PuedoBorrar. It counts the related rows in each
''' table using this class's own condition for the code, and throws on the first table that has any.
''' </summary>
Public Class __Delegaciones : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Delegaciones",
                   NorsaNia.__Maestro.Crear_DD("T_Delegaciones", "DE", "", "Empresa,Delegacion", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 10),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
    ''' <summary>
    ''' An empty code returns False without querying; otherwise the checks run in the order redes,
    ''' zonas, dispositivos, and the first non-zero count throws with the delegation code in the
    ''' message.
    ''' </summary>
    Private Function PuedoBorrar(codigo As String) As Boolean
        Dim n As Integer
        If codigo = "" Then Return False
        n = NumeroRedes(codigo)
        If n <> 0 Then Throw New Exception("Existen redes en la delegación " & codigo)
        n = NumeroZonas(codigo)
        If n <> 0 Then Throw New Exception("Existen zonas en la delegación " & codigo)
        n = NumeroDispositivos(codigo)
        If n <> 0 Then Throw New Exception("Existen dispositivos en la delegación " & codigo)
        Return True
    End Function
    ''' <summary>
    ''' Catches the exception from PuedoBorrar and shows it in a MsgBox, returning False; Borrar, by
    ''' contrast, lets it reach its caller.
    ''' </summary>
    Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
        Try
            If PuedoBorrar(Codigo) Then
                Return MyBase.BorrarWin(Codigo, Preguntar)
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("No se puede borrar la delegación:" & vbCrLf & ex.ToString)
            Return False
        End Try
    End Function
    Public Overrides Function Borrar(Codigo As String) As Boolean
        If Not PuedoBorrar(Codigo) Then Return False
        Return MyBase.Borrar(Codigo)
    End Function
    ''' <summary>
    ''' Counts by loading every matching row, and a Nothing result counts as 0; NumeroZonas and
    ''' NumeroDispositivos follow the same pattern against their own tables.
    ''' </summary>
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
