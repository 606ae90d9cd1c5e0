''' <summary>
''' Pivot table window (__XtraPivotGrid): the rows of a table in a PivotGridControl, with its chart
''' (ClXtraChart) and, when a layout file is given, its saved field layout.
''' </summary>
Public Class FTablaDinamica

    Private ReadOnly _archivoLayout As String
    Private ReadOnly _guardarLayout As Boolean

    Public Sub New(titulo_ As String, dt_ As DataTable, Optional archivoLayout_ As String = "", Optional recuperarLayout_ As Boolean = False, Optional guardarLayout_ As Boolean = False)
        InitializeComponent()
        If titulo_ <> "" Then Text = titulo_
        _archivoLayout = archivoLayout_
        _guardarLayout = guardarLayout_
        PivotGridControl1.DataSource = dt_
        If recuperarLayout_ AndAlso _archivoLayout <> "" AndAlso IO.File.Exists(_archivoLayout) Then
            PivotGridControl1.RestoreLayoutFromXml(_archivoLayout)
        End If
    End Sub

    Private Sub BGrafico_Click(sender As Object, e As EventArgs) Handles BGrafico.Click
        ClXtraChart.sh_MostrarGrafico(PivotGridControl1, False)
    End Sub

    Private Sub FTablaDinamica_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If _guardarLayout AndAlso _archivoLayout <> "" Then PivotGridControl1.SaveLayoutToXml(_archivoLayout)
        Catch ex As Exception
        End Try
    End Sub

End Class
