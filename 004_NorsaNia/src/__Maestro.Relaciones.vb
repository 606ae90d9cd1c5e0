''' <summary>
''' The relations of a master's table with other tables, from the foreign keys of its database
''' (024 ValroLio's list screens generate their relation menus with it).
''' </summary>
Partial Public Class __Maestro

    Private _relaciones As __Relaciones

    Public ReadOnly Property Relaciones As __Relaciones
        Get
            If _relaciones Is Nothing Then _relaciones = New __Relaciones(Me)
            Return _relaciones
        End Get
    End Property

End Class

Public Class __Relaciones

    Private ReadOnly _maestro As __Maestro

    Friend Sub New(maestro_ As __Maestro)
        _maestro = maestro_
    End Sub

    ''' <summary>
    ''' Shows on the list screen the relation entries the table has: child tables (whose keys
    ''' point to it) and parent tables (that it points to); the Relaciones menu stays hidden when
    ''' it has none or the database does not describe its foreign keys. True when it has some.
    ''' </summary>
    Public Function GenerarMenus(f As FMaestro) As Boolean
        Dim hijos As Boolean = False, padres As Boolean = False
        Try
            _maestro.Database.Conectar()
            Dim dt As DataTable = _maestro.Database.Conexion.GetSchema("ForeignKeys")
            Dim referida As String = If(dt.Columns.Contains("REFERENCED_TABLE_NAME"), "REFERENCED_TABLE_NAME", "FKEY_TO_TABLE")
            For Each r As DataRow In dt.Rows
                If String.Equals(r(referida).ToString, _maestro.Tabla, StringComparison.OrdinalIgnoreCase) Then hijos = True
                If String.Equals(r("TABLE_NAME").ToString, _maestro.Tabla, StringComparison.OrdinalIgnoreCase) Then padres = True
            Next
        Catch ex As Exception
        End Try
        f.BBI_RelacionesHijos.Visibility = If(hijos, DevExpress.XtraBars.BarItemVisibility.Always, DevExpress.XtraBars.BarItemVisibility.Never)
        f.BBI_RelacionesPadres.Visibility = If(padres, DevExpress.XtraBars.BarItemVisibility.Always, DevExpress.XtraBars.BarItemVisibility.Never)
        f.BSI_Relaciones.Visibility = If(hijos OrElse padres, DevExpress.XtraBars.BarItemVisibility.Always, DevExpress.XtraBars.BarItemVisibility.Never)
        Return hijos OrElse padres
    End Function

End Class
