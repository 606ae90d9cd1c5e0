''' <summary>The print of one record of a master, as the parts' screens call it (028's formulas).</summary>
Partial Public Class __Maestro

    ''' <summary>
    ''' The report of one record: the template R_M_Maestro_formato.snx beside the program with the
    ''' record's fields as D_ parameters. Raises ImprimirDespues.
    ''' </summary>
    Public Function WinImprimir(codigo As String, Optional formato As String = "", Optional vistaPrevia As Boolean = True) As Boolean
        If Not TienePermiso(Acciones.Imprimir) Then Return False
        Dim dr As DataRow = DataRow(codigo, False)
        If dr Is Nothing Then Return False
        Using f As New DorraLor.XF_Snap(Database)
            f.z_Tipo = "M_" & NombreMaestro
            f.z_RutaSnap = IO.Path.Combine(My.Application.Info.DirectoryPath, "R_M_" & NombreMaestro & "_" & formato & ".snx")
            f.GenerarParametros("D_", dr)
            f.ShowDialog()
        End Using
        RaiseEvent ImprimirDespues(codigo, vistaPrevia)
        Return True
    End Function

End Class
