''' <summary>
''' The data of a chart object (type "G"): its value holds the query of the series, run on the
''' report's database; the chart shows those rows (drawing is the chart control's).
''' </summary>
Public Class __Grafico
    Public Property Series As New List(Of String)

    ''' <summary>One query a series, separated by ";" or by lines.</summary>
    Public Sub LeerSeries(ByVal Valor As String)
        Series.Clear()
        For Each S As String In If(Valor, "").Split({";"c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            If S.Trim <> "" Then Series.Add(S.Trim)
        Next
    End Sub

    ''' <summary>Gives the chart the rows of the series' queries (the first, or all merged).</summary>
    Public Function CalcularGrafico(ByVal Chart As DevExpress.XtraCharts.ChartControl, ByVal Layout As String, ByVal DB As SL.__DB, ByVal Formato As String) As Boolean
        Dim Datos As DataTable = Nothing
        For Each Sql As String In Series
            Dim Dt As DataTable = DB.DataTable(Sql, Nothing, "Table", False)
            If Dt Is Nothing Then Continue For
            If Datos Is Nothing Then Datos = Dt Else Datos.Merge(Dt)
        Next
        Chart.DataSource = Datos
        Return Datos IsNot Nothing
    End Function
End Class
