''' <summary>
''' Definition of a master: the table and its fields (Crear_DD), the constructor every
''' WinPantallaMaestro subclass calls, and the types the other parts of __Maestro share.
''' </summary>
Partial Public Class __Maestro

    ''' <summary>Describes the table behind a master. Empty field names mean the master has no such field.</summary>
    Public Structure EstructuraDatosMaestros
        Dim Tabla As String
        Dim AliasTabla As String
        Dim CampoId As String
        Dim CamposCodigo As String
        Dim CampoNombre As String
        Dim CampoUsuarioCrea As String
        Dim CampoFechaCrea As String
        Dim CampoUsuarioModifica As String
        Dim CampoFechaModifica As String
        Dim CampoUsuarioAnulacion As String
        Dim CampoFechaAnulacion As String
        Dim CampoObservaciones As String
        Dim GrabarLogMaestro As Boolean
        Dim LongitudCampoCodigo As Integer
    End Structure

    ''' <summary>Actions a master grants or denies to the current user.</summary>
    Public Enum Acciones
        Ver
        Crear
        Actualizar
        Anular
        Borrar
        Activar
        VerVinculos
        CrearVinculos
        BorrarVinculos
        Copiar
        Imprimir
    End Enum

    Public Enum TiposDeMaestros
        Maestro
        Documento
    End Enum

    ''' <summary>Which records a list shows. The first three names are the same default: no voided records.</summary>
    Public Enum Anulacion
        SoloValidos = 0
        NoAnulados = 0
        SoloNoAnulados = 0
        SoloAnulados = 1
        Todos = 2
    End Enum

    Public Delegate Sub ImprimirDespuesEventHandler(codigo As String, vistaPrevia As Boolean)
    Public Delegate Sub WinPantallaEditarAntesEventHandler(ByRef FormEditar As FEdicion, ByRef Cancelar As Boolean)
    Public Delegate Sub WinPantallaEditarDespuesEventHandler(ByRef FormEditar As FEdicion, ByVal Resultado As DialogResult)
    Public Delegate Sub WinPantallaNuevoAntesEventHandler(ByRef FormEditar As FEdicion, ByRef Cancelar As Boolean)
    Public Delegate Sub WinPantallaNuevoDespuesEventHandler(ByRef FormEditar As FEdicion, ByVal Resultado As DialogResult)

    ''' <summary>Builds the structure of a master. Field lists in CampoCodigo are comma separated.</summary>
    Public Shared Function Crear_DD(Tabla As String, Optional AliasTabla As String = "", Optional CampoId As String = "", Optional CampoCodigo As String = "",
                                    Optional Nombre As String = "", Optional UsuarioCrea As String = "", Optional FechaCrea As String = "",
                                    Optional UsuarioModifica As String = "", Optional FechaModifica As String = "",
                                    Optional UsuarioAnulacion As String = "", Optional FechaAnulacion As String = "",
                                    Optional Observaciones As String = "", Optional GrabarLog As Boolean = True, Optional MaxLen As Integer = 0) As EstructuraDatosMaestros
        Dim dd As EstructuraDatosMaestros
        dd.Tabla = Tabla
        dd.AliasTabla = AliasTabla
        dd.CampoId = CampoId
        dd.CamposCodigo = CampoCodigo.Replace(" ", "")
        dd.CampoNombre = Nombre
        dd.CampoUsuarioCrea = UsuarioCrea
        dd.CampoFechaCrea = FechaCrea
        dd.CampoUsuarioModifica = UsuarioModifica
        dd.CampoFechaModifica = FechaModifica
        dd.CampoUsuarioAnulacion = UsuarioAnulacion
        dd.CampoFechaAnulacion = FechaAnulacion
        dd.CampoObservaciones = Observaciones
        dd.GrabarLogMaestro = GrabarLog
        dd.LongitudCampoCodigo = MaxLen
        Return dd
    End Function

    Public Sub New(DbCnx As __Conexion, Name As String, DD As EstructuraDatosMaestros, Optional DescripcionMaestro As String = "",
                   Optional MinutosActualizarDatos As Integer = 0, Optional bd_ As __Conexion.BasesDeDatos = __Conexion.BasesDeDatos.Principal)
        _Conexion = DbCnx
        _NombreMaestro = Name
        _masterData = DD
        _DescripcionMaestro = DescripcionMaestro
        _MinutosActualizarDatos = MinutosActualizarDatos
        _base = bd_
        TipoEvento = "M_" & Name
        If DbCnx IsNot Nothing Then DbCnx.RegistrarMaestro(Me)
        ' Without rows in the permission table every action is allowed.
        If DbCnx IsNot Nothing AndAlso DbCnx.Identificacion IsNot Nothing Then
            _PermisosMaestro = DbCnx.Identificacion.PermisosMaestro(Name)
        Else
            _PermisosMaestro = __Permisos.PermisoTotal
        End If
    End Sub

    ''' <summary>Event type under which the master's events and workflows are kept ("M_" and the master name).</summary>
    Public Property TipoEvento As String
    Public Property CampoOrden As String = ""
    Public Property OmitirLogCrear As Boolean
    ''' <summary>Extra row-level condition added to every list read through DT.</summary>
    Public Property RlsCondicion As String = ""
    Public Property NombreMaestroSingular As String = ""
    Public Property UsarWorkflows As Boolean = True

    ''' <summary>The code fields of the master; empty when it has none.</summary>
    Public ReadOnly Property CamposCodigo As String()
        Get
            If String.IsNullOrWhiteSpace(_masterData.CamposCodigo) Then Return New String() {}
            Return _masterData.CamposCodigo.Split(","c)
        End Get
    End Property

    Public ReadOnly Property LongitudCampoCodigo As Integer
        Get
            Return _masterData.LongitudCampoCodigo
        End Get
    End Property

    ''' <summary>The database of the master; same as Database.</summary>
    Public ReadOnly Property _DB As SW.__DB
        Get
            Return Database
        End Get
    End Property

    Public ReadOnly Property Idioma As String
        Get
            If Conexion Is Nothing Then Return "es"
            Return Conexion.Idioma
        End Get
    End Property

    Public ReadOnly Property Eventos As __Eventos
        Get
            Return Conexion.Eventos_P
        End Get
    End Property

    Public ReadOnly Property Tareas As __Tarea
        Get
            If Conexion Is Nothing Then Return Nothing
            Return Conexion.Tareas_P
        End Get
    End Property

    Private _grupos As __Grupos
    ''' <summary>The groups of records of the master.</summary>
    Public ReadOnly Property Grupos As __Grupos
        Get
            If _grupos Is Nothing Then _grupos = New __Grupos(Me)
            Return _grupos
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return NombreMaestro
    End Function

End Class
