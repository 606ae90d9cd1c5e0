''' <summary>
''' Wraps table T_Interfaces through NorsaNia.__Maestro with the shared DbCnx and the field list
''' Empresa,Dispositivo,Interface; __Dispositivos counts and bulk-deletes these rows before removing
''' a device.
''' </summary>
Public Class __Interfaces : Inherits NorsaNia.__Maestro
    Dim _Cnn As __SnmpDb
    Sub New(Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Interfaces",
                   NorsaNia.__Maestro.Crear_DD("T_Interfaces", "I", "", "Empresa,Dispositivo,Interface", "Nombre",
                                                   "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                   "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 20),
                   "", 0, NorsaNia.__Conexion.BasesDeDatos.Principal)
        _Cnn = Cnn
    End Sub
End Class
