' Maintains clock records through the shared master base, keyed by the Reloj field of T_Relojes.
Imports NorsaNia.__Maestro

Public Class __Relojes : Inherits __Maestro
    Dim _Cnn As __SnmpDb
    Public Sub New(Cnn As __SnmpDb)
        MyBase.New(DbCnx:= Cnn.DbCnx, Name:="Relojes",
            DD:=Crear_DD("T_Relojes", "R", , "Reloj", "Nombre", "UsuarioCrea", _
            "FechaCrea", "UsuarioModifica", "FechaModifica", , , "Observaciones", , 25))
        _Cnn = Cnn
    End Sub

End Class
