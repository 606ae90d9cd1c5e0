' Opens an FGrafico form whose ChartControl1 takes the given pivot grid as its data source. A
' modal form is disposed once closed; a modeless one stays open. Returns True, or False after any
' exception.
Option Explicit On
Option Infer Off
Option Strict On
Imports StrExtensiones


Public Class ClXtraChart

    Public Shared Function sh_MostrarGrafico(ByVal PGrid As DevExpress.XtraPivotGrid.PivotGridControl, Optional ByVal Modal As Boolean = True) As Boolean
        Try
            Dim grafxtra As New FGrafico
            If PGrid IsNot Nothing Then
                grafxtra.ChartControl1.DataSource = PGrid
            End If
            If Modal Then
                grafxtra.ShowDialog()
                grafxtra.Dispose()
            Else
                grafxtra.Show()
            End If

            Return True
        Catch ex As System.Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function
End Class
