''' <summary>
''' Wraps table T_Aplicaciones through NorsaNia.__Maestro, passing the shared connection's DbCnx,
''' the field list Empresa,Dispositivo,Aplicacion and the main database; it keeps the __SnmpDb
''' holder but adds no behavior of its own.
''' </summary>
Public Class __Aplicaciones : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Aplicaciones",
                   NorsaNia.__Maestro.Crear_DD("T_Aplicaciones", "AP", "", "Empresa,Dispositivo,Aplicacion", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 20),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
End Class
