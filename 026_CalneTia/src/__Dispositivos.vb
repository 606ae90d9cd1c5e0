''' <summary>
''' Wraps table T_Dispositivos, and before deleting a device it either clears or rejects its
''' dependent interfaces and aplicaciones. For each dependent table, PuedoBorrar asks the user
''' whether to delete its rows. It throws if the user declines or the bulk delete fails. BorrarWin
''' turns that exception into a message, while Borrar passes it on.
''' </summary>
Public Class __Dispositivos : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Dispositivos",
                   NorsaNia.__Maestro.Crear_DD("T_Dispositivos", "D", "", "Empresa,Dispositivo", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 20),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
    ''' <summary>
    ''' The same condition, built from this device's code, filters both dependent tables. The
    ''' prompts appear even when this is reached through Borrar.
    ''' </summary>
    Private Function PuedoBorrar(codigo As String) As Boolean
        Dim n As Integer
        Dim condi As String, eliminar As Boolean
        If codigo = "" Then Return False
        Dim r As MsgBoxResult
        condi = Condicion(codigo)
        eliminar = False
        n = NumeroInterfaces(codigo)
        If n <> 0 Then
            r = MsgBox("¿Desea borrar los interfaces del dispositivo?", MsgBoxStyle.YesNo)
            If r = MsgBoxResult.Yes Then
                ' Interfaces are deleted here before aplicaciones are checked, so declining the
                ' second prompt leaves the device without interfaces but still undeleted.
                If _Cnn.Interfaces.Borrar_C(condi) Then
                Else
                    eliminar = True
                End If
            Else
                eliminar = True
            End If
            ' eliminar is only set True in a branch that throws right here, so it is still False
            ' when the aplicaciones check starts.
            If eliminar Then Throw New Exception("Existen interfaces en el dispositivo " & codigo)
        End If

        n = NumeroAplicaciones(codigo)
        If n <> 0 Then
            r = MsgBox("¿Desea borrar las aplicaciones del dispositivo?", MsgBoxStyle.YesNo)
            If r = MsgBoxResult.Yes Then
                If _Cnn.Aplicaciones.Borrar_C(condi) Then
                Else
                    eliminar = True
                End If
            Else
                eliminar = True
            End If
            If eliminar Then Throw New Exception("Existen aplicaciones en el dispositivo " & codigo)
        End If

        Return True
    End Function
    ''' <summary>
    ''' The exception text from PuedoBorrar, including any prompt refusal, is shown with ex.ToString
    ''' and the method returns False.
    ''' </summary>
    Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
        Try
            If PuedoBorrar(Codigo) Then
                Return MyBase.BorrarWin(Codigo, Preguntar)
            Else
                Return False
            End If
        Catch ex As Exception
            MsgBox("No se puede borrar el dispositivo:" & vbCrLf & ex.ToString)
            Return False
        End Try
    End Function
    Public Overrides Function Borrar(Codigo As String) As Boolean
        If Not PuedoBorrar(Codigo) Then Return False
        Return MyBase.Borrar(Codigo)
    End Function
    Private Function NumeroBasesDatos(codigo As String) As Integer
        Return 0
    End Function
    Private Function NumeroAplicaciones(codigo As String) As Integer
        Dim condi As String, dt As DataTable
        condi = Condicion(codigo)
        dt = _Cnn.Aplicaciones.DataTable("*", condi, "{CampoCodigo}", False, False)
        Return If(dt Is Nothing OrElse dt.Rows.Count = 0, 0, dt.Rows.Count)
    End Function
    ''' <summary>
    ''' Row count of interfaces that match the device condition, or 0 when the query returns
    ''' nothing.
    ''' </summary>
    Private Function NumeroInterfaces(codigo As String) As Integer
        Dim condi As String, dt As DataTable
        condi = Condicion(codigo)
        dt = _Cnn.Interfaces.DataTable("*", condi, "{CampoCodigo}", False, False)
        Return If(dt Is Nothing OrElse dt.Rows.Count = 0, 0, dt.Rows.Count)
    End Function
End Class
