''' <summary>The selection list of a master that hands back the chosen rows themselves (008's bench calls it).</summary>
Partial Public Class __Maestro

    ''' <summary>
    ''' The selection list with the fields of Evdebex, the code fields of CampoCodigo first, over the
    ''' records meeting Where and CodigosOcultos (a condition of the records offered: {OmitirAnulados}
    ''' leaves the voided ones out, as OmitirAnulados does). Returns the chosen rows (several when
    ''' Multiseleccion), Nothing when cancelled; Registro gets the row that had the focus.
    ''' </summary>
    Public Overridable Function WinPantallaSeleccionar_DT(Optional Evdebex As String = "{Codigo},{Nombre}", Optional Where As String = "", Optional OmitirAnulados As Boolean = True,
                                                        Optional CodigosOcultos As String = "", Optional CampoCodigo As String = "{CampoCodigo}", Optional Multiseleccion As Boolean = False,
                                                        Optional ByRef Registro As DataRow = Nothing) As DataTable
        If Not TienePermiso(Acciones.Ver, True) Then Return Nothing
        Dim condiciones As New List(Of String)
        For Each c As String In {Where, CodigosOcultos, If(OmitirAnulados, "{OmitirAnulados}", "")}
            c = ReemplazaVariablesSql(c).Trim
            If c <> "" AndAlso Not condiciones.Contains("(" & c & ")") Then condiciones.Add("(" & c & ")")
        Next
        Dim sql As String = SqlSeleccion(CampoCodigo & "," & Evdebex, String.Join(" AND ", condiciones), If(CamposCodigo.Length > 0, String.Join(",", CamposCodigo), CampoId))
        Return DorraLor.XtraGridManager.MostrarGrid_Seleccion(DescripcionMaestro, Database, sql, "", Multiseleccion, "S_" & NombreMaestro, "", False, Nothing, Registro)
    End Function

End Class
