''' <summary>The database of the master a list screen shows.</summary>
Partial Public Class FMaestro

    Public ReadOnly Property DB As SW.__DB
        Get
            Return _maestro.Database
        End Get
    End Property

End Class
