Imports NorsaNia

''' <summary>
''' The dashboards of a company connection. Table ZD_Dashboards holds one row a dashboard: its
''' code, name, the route of its XML file, who may open it (Permisos: user or profile codes
''' separated by commas; empty for everyone) and its refresh interval in milliseconds (0: none).
''' </summary>
Public Class __Dashboard
    Public Const Tabla As String = "ZD_Dashboards"

    Private ReadOnly _cnx As __Conexion
    Private _archivos As __Maestro

    Public Sub New(conexion_ As __Conexion)
        _cnx = conexion_
    End Sub

    ''' <summary>The master of the dashboards' routes and permissions.</summary>
    Public ReadOnly Property Archivos As __Maestro
        Get
            If _archivos Is Nothing Then
                _archivos = New __Maestro(_cnx, "Dashboards", __Maestro.Crear_DD(Tabla, "ZD", "IdDashboard", "Codigo", "Nombre", "UsuarioCrea", "FechaCrea",
                                          "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Dashboards")
            End If
            Return _archivos
        End Get
    End Property

    ''' <summary>A new window that lists the dashboards and opens them.</summary>
    Public ReadOnly Property WinFormDefinicion As FMain
        Get
            Return New FMain(Me)
        End Get
    End Property

    ''' <summary>The dashboards not cancelled that the signed-in user may open, by code.</summary>
    Public Function Lista() As DataTable
        Dim dt As DataTable = Archivos.Database.DataTable("SELECT Codigo, Nombre, Ruta, Permisos, MsRefrescar FROM " & Tabla & " WHERE FechaAnulacion IS NULL ORDER BY Codigo")
        If dt Is Nothing Then Return Nothing
        For Each r As DataRow In dt.Select()
            If Not Permitido(SL.__DB.__A_Texto(r("Permisos"))) Then r.Delete()
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    Private Function Permitido(permisos As String) As Boolean
        If permisos.Trim = "" Then Return True
        Dim id = _cnx.Identificacion
        If id Is Nothing Then Return False
        Dim codigos = permisos.Split(","c).Select(Function(p) p.Trim)
        Return codigos.Contains(id.Usuario.Codigo, StringComparer.OrdinalIgnoreCase) OrElse (id.Perfil <> "" AndAlso codigos.Contains(id.Perfil, StringComparer.OrdinalIgnoreCase))
    End Function

    ''' <summary>Creates table ZD_Dashboards, or adds the columns it lacks. The messages go to ListaLog.</summary>
    Public Shared Function __ComprobarEstructura(ByRef DB As SW.__DB, Optional ListaLog As ListBox = Nothing) As Boolean
        Try
            If DB Is Nothing Then
                Dim Msg As String = "*** ZalsaNia:ComprobarEstructura: Conexión a la base de datos no definida"
                If ListaLog Is Nothing Then Throw New Exception(Msg) Else ListaLog.Items.Add(Msg)
                Return False
            End If
            Dim Estructura As New SL.__Estructura
            Dim TC As SL.__DB.TiposConexion = DB.TipoConexion
            Dim Esquema As String = If(TC = SL.__DB.TiposConexion.SqlServer, "dbo", "")
            With Estructura.IncrementarTablas(DB.Info.Database, Esquema, Tabla, "IdDashboard", "Dashboards", Nothing, "")
                .IncrementarCampos(TC, "IdDashboard", "INT", 0, 0, 0, True, "", False, True, False, "", "", "")
                .IncrementarCampos(TC, "Codigo", "VARCHAR", 25, 0, 0, False, "", False)
                .IncrementarCampos(TC, "Nombre", "VARCHAR", 100)
                .IncrementarCampos(TC, "Ruta", "VARCHAR", 255)
                .IncrementarCampos(TC, "Permisos", "VARCHAR", 255)
                .IncrementarCampos(TC, "MsRefrescar", "INT", 0, 0, 0, False, "0")
                .IncrementarCampos(TC, "UsuarioCrea", "VARCHAR", 25)
                .IncrementarCampos(TC, "FechaCrea", "DATETIME")
                .IncrementarCampos(TC, "UsuarioModifica", "VARCHAR", 25)
                .IncrementarCampos(TC, "FechaModifica", "DATETIME")
                .IncrementarCampos(TC, "UsuarioAnulacion", "VARCHAR", 25)
                .IncrementarCampos(TC, "FechaAnulacion", "DATETIME")
                .IncrementarCampos(TC, "Observaciones", "VARCHAR", 255)
            End With
            Dim LineasLog() As String = {""}
            Dim Resultado As Boolean = Estructura.ComprobarEstructura(DB, LineasLog)
            If ListaLog IsNot Nothing Then SW.Form.Control.List.AgregarLineas(ListaLog, LineasLog)
            Return Resultado
        Catch ex As Exception
            If ListaLog Is Nothing Then SW.Util.MostrarError(ex, "") Else ListaLog.Items.Add(ex.ToString)
            Return False
        End Try
    End Function

End Class
