''' <summary>
''' Keeps the names of the user, role and profile tables and of their id, code and name columns,
''' plus one user id and one profile id, and exposes each value through a read-only property. No
''' member of the class assigns these fields, so until one does, the string properties return
''' Nothing and the two id properties return 0.
''' </summary>
Public Class __Usuarios
    Private _tablaUsuarios As String
    Private _tablaRoles As String
    Private _tablaPerfiles As String
    ''' <summary>
    ''' Three column names per table, always in the order id, code, name, repeated for users, roles
    ''' and profiles.
    ''' </summary>
    Private _campoIdUsuario As String
    Private _campoCodUsuario As String
    Private _campoNombreUsuario As String
    Private _campoIdRol As String
    Private _campoCodRol As String
    Private _campoNombreRol As String
    Private _campoIdPerfil As String
    Private _campoCodPerfil As String
    Private _campoNombrePerfil As String
    ''' <summary>
    ''' Unlike the name fields above, these hold numeric ids rather than column names.
    ''' </summary>
    Private _idUsuario As Integer
    Private _idPerfil As Integer


    ''' <summary>
    ''' Every property has only a getter, so outside code can read these values but only code inside
    ''' the class can change them.
    ''' </summary>
    Public ReadOnly Property TablaUsuarios As String
        Get
            Return _tablaUsuarios
        End Get
    End Property

    Public ReadOnly Property TablaRoles As String
        Get
            Return _tablaRoles
        End Get
    End Property

    Public ReadOnly Property TablaPerfiles As String
        Get
            Return _tablaPerfiles
        End Get
    End Property

    Public ReadOnly Property CampoIdUsuario As String
        Get
            Return _campoIdUsuario
        End Get
    End Property

    Public ReadOnly Property CampoCodUsuario As String
        Get
            Return _campoCodUsuario
        End Get
    End Property

    Public ReadOnly Property CampoNombreUsuario As String
        Get
            Return _campoNombreUsuario
        End Get
    End Property

    Public ReadOnly Property CampoIdRol As String
        Get
            Return _campoIdRol
        End Get
    End Property

    Public ReadOnly Property CampoCodRol As String
        Get
            Return _campoCodRol
        End Get
    End Property

    Public ReadOnly Property CampoNombreRol As String
        Get
            Return _campoNombreRol
        End Get
    End Property

    Public ReadOnly Property CampoIdPerfil As String
        Get
            Return _campoIdPerfil
        End Get
    End Property

    Public ReadOnly Property CampoCodPerfil As String
        Get
            Return _campoCodPerfil
        End Get
    End Property

    Public ReadOnly Property CampoNombrePerfil As String
        Get
            Return _campoNombrePerfil
        End Get
    End Property

    Public ReadOnly Property IdUsuario As Integer
        Get
            Return _idUsuario
        End Get
    End Property

    Public ReadOnly Property IdPerfil As Integer
        Get
            Return _idPerfil
        End Get
    End Property

    ''' <summary>
    ''' The only method of the class and the only member declared to return a Boolean.
    ''' </summary>
    Public Function LeerConfiguracion() As Boolean

    End Function

End Class
