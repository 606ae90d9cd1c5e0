''' <summary>
''' The calendar (UT_Fechas): the dates marked as holidays (Festivo) or working days, for every
''' branch (Delegacion empty) or for one.
''' </summary>
Public Class __Fechas
    Inherits __Maestro

    Public Sub New(cnx As __Conexion, base As __Conexion.BasesDeDatos)
        MyBase.New(cnx, "Fechas", Crear_DD("UT_Fechas", "FEC", "IdFecha", "", "Nombre", "UsuarioCrea", "FechaCrea",
                                           "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Fechas", 0, base)
    End Sub

    ''' <summary>The holidays are kept in the calendar itself.</summary>
    Public ReadOnly Property Festivos As __Fechas
        Get
            Return Me
        End Get
    End Property

    ''' <summary>Whether the day is a holiday for the branch ("*": for any branch).</summary>
    Public Function EsFestivo(fecha As Date, delegacion As String) As Boolean
        Dim sql As String = "SELECT COUNT(*) FROM UT_Fechas WHERE Fecha>=@p0 AND Fecha<@p1 AND Festivo=1 AND FechaAnulacion IS NULL"
        If delegacion <> "*" Then sql &= " AND (Delegacion IS NULL OR Delegacion='' OR Delegacion=@p2)"
        Dim dt As DataTable = __Consulta.Tabla(Database, sql, fecha.Date, fecha.Date.AddDays(1), If(delegacion, ""))
        Return dt IsNot Nothing AndAlso dt.Rows.Count > 0 AndAlso SL.__DB.__A_Integer(dt.Rows(0)(0)) > 0
    End Function

End Class
