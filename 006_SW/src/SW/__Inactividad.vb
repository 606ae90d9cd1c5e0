Namespace SW

    ''' <summary>
    ''' Watches a screen for a pause in the user's activity. The master screen of NorsaNia keeps one
    ''' (FMaestro._inactividadSelectionChanged); no member of it is called yet.
    ''' </summary>
    Public Class __Inactividad
    End Class

End Namespace
