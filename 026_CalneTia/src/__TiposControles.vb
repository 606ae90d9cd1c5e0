''' <summary>
''' Declares the control-type catalogue on NorsaNia.__Maestro, built from table C_TiposControles
''' with the single key column TipoControl and the same audit and Observaciones columns as its
''' sibling masters.
''' </summary>
Public Class __TiposControles
    Inherits NorsaNia.__Maestro

    Private _Cnn As __SnmpDb

    Sub New(ByVal Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "TiposControles", NorsaNia.__Maestro.Crear_DD("C_TiposControles", "TC", "", "TipoControl", "Nombre",
                                                              "UsuarioCrea", "FechaCrea",
                                                              "UsuarioModifica", "FechaModifica",
                                                              "UsuarioAnulacion", "FechaAnulacion",
                                                              "Observaciones", True, 70))
        ' The typed connection is kept alongside the base class's DbCnx, since MyBase.New has to
        ' run before this assignment.
        _Cnn = Cnn
    End Sub

End Class
