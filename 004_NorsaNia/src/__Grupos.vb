''' <summary>
''' Groups of records of a master: group types of the master (UT_GruposTipos), the groups of each
''' type (UT_Grupos) and the records in each group (UT_GruposLin, by the record's code).
''' </summary>
Public Class __Grupos
    Inherits __Maestro

    Private ReadOnly _maestro As __Maestro
    Private _tiposGrupos As __Maestro

    Public Sub New(maestro_ As __Maestro)
        MyBase.New(maestro_.Conexion, "Grupos", Crear_DD("UT_Grupos", "G", "", "TipoGrupo,Grupo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                        "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 20), "Grupos", 0, maestro_.Base)
        _maestro = maestro_
        CampoOrden = "Orden"
    End Sub

    Public ReadOnly Property TiposGrupos As __Maestro
        Get
            If _tiposGrupos Is Nothing Then
                _tiposGrupos = New __Maestro(Conexion, "TiposGrupos", Crear_DD("UT_GruposTipos", "GT", "", "TipoGrupo", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica",
                                                                             "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 20), "Tipos de grupos", 0, Base)
            End If
            Return _tiposGrupos
        End Get
    End Property

    ''' <summary>The group types defined for the master.</summary>
    Public Function DtTipos() As DataTable
        Return __Consulta.Tabla(Database, "SELECT TipoGrupo,Nombre FROM UT_GruposTipos WHERE Maestro=@p0 AND FechaAnulacion IS NULL ORDER BY TipoGrupo", _maestro.NombreMaestro)
    End Function

    ''' <summary>The groups of a type, with the number of records in each.</summary>
    Public Function DtGrupos(tipoGrupo As String) As DataTable
        Return __Consulta.Tabla(Database, "SELECT G.Grupo,G.Nombre,(SELECT COUNT(*) FROM UT_GruposLin L WHERE L.TipoGrupo=G.TipoGrupo AND L.Grupo=G.Grupo) AS Registros" &
                                          " FROM UT_Grupos G WHERE G.TipoGrupo=@p0 AND G.FechaAnulacion IS NULL ORDER BY G.Orden,G.Grupo", tipoGrupo)
    End Function

    ''' <summary>SQL condition on the master: its code is in a group.</summary>
    Public Function CondicionGrupo(tipoGrupo As String, grupo As String) As String
        Dim campo As String = _maestro.CamposCodigo(_maestro.CamposCodigo.Length - 1)
        Return _maestro.AliasTabla(True) & campo & " IN (SELECT Codigo FROM UT_GruposLin WHERE TipoGrupo=" & Database.SQL.PonComillas(tipoGrupo) &
               " AND Grupo=" & Database.SQL.PonComillas(grupo) & ")"
    End Function

    ''' <summary>Puts records in a group (once each). Returns how many were added.</summary>
    Public Function AsignarGrupo(tipoGrupo As String, grupo As String, codigos As IEnumerable(Of String)) As Integer
        Dim n As Integer = 0
        For Each c As String In codigos
            Dim dt As DataTable = __Consulta.Tabla(Database, "SELECT Codigo FROM UT_GruposLin WHERE TipoGrupo=@p0 AND Grupo=@p1 AND Codigo=@p2", tipoGrupo, grupo, c)
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then Continue For
            If Database.NuevoRegistro("UT_GruposLin", {"TipoGrupo", "Grupo", "Codigo"}, {tipoGrupo, grupo, c}) <> 0 Then n += 1
        Next
        Return n
    End Function

End Class
