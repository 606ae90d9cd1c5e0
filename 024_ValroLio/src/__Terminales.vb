''' <summary>
''' Registers the RH_TERMINALES table as a master on the base class with key Terminal, and sets
''' OmitirLogCrear. It also exposes two database handles taken from the shared __Fichajes object:
''' DB, and its AdvSoftDB under the name LordaNixDB.
''' </summary>
Public Class __Terminales
    Inherits NorsaNia.__Maestro

    Private _Fichajes As __Fichajes

#Region "Constructor"

    Public Sub New(Fichajes_ As __Fichajes)
        MyBase.New(Fichajes_.Conexion, "RH_TERMINALES",
                   Crear_DD("RH_TERMINALES", "T", "Terminal", "", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", False, 50),
                   "Terminales")
        _Fichajes = Fichajes_
        OmitirLogCrear = True
    End Sub

#End Region 'Constructor

#Region "BBDD"

    Public ReadOnly Property DB As SW.__DB
        Get
            Return _Fichajes.DB
        End Get
    End Property 'DB

    Public ReadOnly Property LordaNixDB As SW.__DB
        Get
            Return _Fichajes.AdvSoftDB
        End Get
    End Property 'LordaNixDB

#End Region 'BBDD

End Class
