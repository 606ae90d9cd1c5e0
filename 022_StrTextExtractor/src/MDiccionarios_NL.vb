' Two data-table wrappers over __Maestro, each built from a __TextExtractor's connection. __Reglas
' lists the active rules of a template in order. __Sesiones inserts a session row stamped with the
' machine name and returns its new id.
Imports SL.Datos
Imports NorsaNia
Imports SL.Sistema.Archivo
Imports StrExtensiones

Imports SW.__DB


Imports SW.Util
Imports DevExpress.XtraEditors

Public Class __Reglas
    Inherits __Maestro

#Region "Sección Constructor"
    Sub New(te_ As __TextExtractor)
        Call MyBase.New(te_.Cnx, "ZX_Reglas", __Maestro.Crear_DD("ZX_Reglas", "R", "", "Plantilla,Regla", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 20), "Reglas", 300)
        CampoOrden = "Orden"
    End Sub
#End Region

#Region "Sección Funciones"
    ''' <summary>
    ''' Only rows whose FechaAnulacion is still null are returned. An empty plantilla skips the
    ''' template filter, so rules of every template are listed, sorted by Orden and then Regla.
    ''' </summary>
    Public Function DtReglas(plantilla As String) As DataTable
        Dim sql As String = "SELECT Regla FROM " & Tabla & " WHERE FechaAnulacion IS NULL"

        If plantilla <> "" Then
            sql = sql & " AND Plantilla=" & plantilla.SQL_EntreComillas("'")
        End If

        sql = sql & " ORDER BY Orden,Regla "
        Return _DB.DataTable(sql, Nothing, "Table", False)
    End Function
#End Region

End Class

Public Class __Sesiones
    Inherits __Maestro

#Region "Sección Variables Globales"
    Private _te As __TextExtractor
#End Region

#Region "Sección Constructor"
    Sub New(te_ As __TextExtractor)
        Call MyBase.New(te_.Cnx, "ZX_Sesiones", __Maestro.Crear_DD("ZX_Sesiones", "S", "IdSesion", "", "Equipo", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 0), "Sesiones", 300)
        _te = te_
    End Sub
#End Region

#Region "Sección Funciones"
    ''' <summary>
    ''' Returns the id that Nuevo gives back for the inserted row, or 0 when that result is not
    ''' numeric; __TextExtractor.IdSesion treats 0 as meaning no session exists yet.
    ''' </summary>
    Public Function NuevaSesion() As Integer
        Dim ret As Object = Nuevo({"Equipo"}, {My.Computer.Name}, Nothing)

        If IsNumeric(ret) Then
            Return CInt(ret)
        End If

        Return 0
    End Function
#End Region

End Class
