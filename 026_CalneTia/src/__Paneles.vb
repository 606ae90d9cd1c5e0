''' <summary>
''' Wraps table T_Paneles, and deleting a panel removes its controls first. BorrarWin only asks for
''' confirmation and then calls Borrar. Borrar bulk-deletes the matching T_Controles rows through
''' the shared connection before deleting the panel row.
''' </summary>
Public Class __Paneles : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Paneles",
                   NorsaNia.__Maestro.Crear_DD("T_Paneles", "P", "", "Panel", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 25),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
    Public Overrides Function BorrarWin(Codigo As String, Optional Preguntar As Boolean = True) As Boolean
        Try
            ' With Preguntar False there is no prompt; the base BorrarWin is never called.
            If Preguntar AndAlso MsgBox("Se borrarán todos los controles y sensores del panel. ¿Está seguro de que desea borrar el panel?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Return False
            End If
            Return Borrar(Codigo)
        Catch ex As Exception
            MsgBox("No se puede borrar el panel:" & vbCrLf & ex.ToString)
            Return False
        End Try
    End Function
    Public Overrides Function Borrar(Codigo As String) As Boolean
        Dim condi As String
        condi = Condicion(Codigo)
        ' If the control delete fails, the panel row stays and False is returned.
        If Not _Cnn.Controles.Borrar_C(condi) Then Return False
        Return MyBase.Borrar(Codigo)
    End Function
End Class
