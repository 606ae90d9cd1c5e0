''' <summary>
''' Chart window of ClXtraChart.sh_MostrarGrafico: a ChartControl fed by a pivot table.
''' </summary>
Public Class FGrafico

End Class
