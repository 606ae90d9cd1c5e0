''' <summary>
''' Declares the Snmp master on NorsaNia.__Maestro, giving the base class the connection's DbCnx and
''' a descriptor from Crear_DD for table T_Snmp with composite key Empresa, Dispositivo, Snmp.
''' </summary>
Public Class __Snmps
    Inherits NorsaNia.__Maestro

    Private _Cnn As __SnmpDb

    Sub New(ByVal Cnn As __SnmpDb)
        MyBase.New(Cnn.DbCnx, "Snmp", NorsaNia.__Maestro.Crear_DD("T_Snmp", "S", "", "Empresa,Dispositivo,Snmp", "Nombre",
                                                              "UsuarioCrea", "FechaCrea",
                                                              "UsuarioModifica", "FechaModifica",
                                                              "UsuarioAnulacion", "FechaAnulacion",
                                                              "Observaciones", True, 25))
        ' The connection is stored only after the base constructor, because VB requires MyBase.New
        ' to be the constructor's first statement.
        _Cnn = Cnn
    End Sub

End Class
