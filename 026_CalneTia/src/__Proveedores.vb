' Maintains supplier records through the shared master base, keyed by the Proveedor field of
' T_Proveedores.
Imports NorsaNia.__Maestro

Public Class __Proveedores : Inherits __Maestro
   Dim _Cnn As __SnmpDb
   Public Sub New(Cnn As __SnmpDb)
      MyBase.New(DbCnx:= Cnn.DbCnx, Name:="Proveedores",
          DD:=Crear_DD("T_Proveedores", "PRO", , "Proveedor", "Nombre", "UsuarioCrea", _
          "FechaCrea", "UsuarioModifica", "FechaModifica", , , "Observaciones"))
      _Cnn = Cnn
   End Sub
End Class
