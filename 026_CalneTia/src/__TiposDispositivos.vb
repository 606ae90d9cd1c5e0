''' <summary>
''' Declares the device-type catalogue on NorsaNia.__Maestro, built from table C_TiposDispositivos
''' with the single key column TipoDispositivo and the same audit and Observaciones columns as its
''' sibling masters.
''' </summary>
Public Class __TiposDispositivos
    Inherits NorsaNia.__Maestro

    Private _Cnn As __SnmpDb

    Sub New(ByVal Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "TiposDispositivos", NorsaNia.__Maestro.Crear_DD("C_TiposDispositivos", "TD", "", "TipoDispositivo", "Nombre",
                                                              "UsuarioCrea", "FechaCrea",
                                                              "UsuarioModifica", "FechaModifica",
                                                              "UsuarioAnulacion", "FechaAnulacion",
                                                              "Observaciones", True, 15))
        ' The typed connection is kept alongside the base class's DbCnx, since MyBase.New has to
        ' run before this assignment.
        _Cnn = Cnn
    End Sub

End Class
