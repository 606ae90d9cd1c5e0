''' <summary>
''' Lists the dashboards the user may open (table ZD_Dashboards of the connection) and opens the
''' chosen one in XF_Dashboard, refreshed at its interval once loaded.
''' </summary>
Public Class FMain
    Private ReadOnly _dashboard As __Dashboard

    Sub New(dashboard_ As __Dashboard)
        InitializeComponent()
        _dashboard = dashboard_
    End Sub

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            GDashboards.DataSource = _dashboard.Lista()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>Opens the focused dashboard, if a row is focused.</summary>
    Private Sub BAbrir_Click(sender As Object, e As EventArgs) Handles BAbrir.Click
        Try
            Dim r As DataRow = GVDashboards.GetFocusedDataRow()
            If r Is Nothing Then Return
            Dim f As New XF_Dashboard(SL.__DB.__A_Texto(r("Codigo")), SL.__DB.__A_Texto(r("Ruta")), msRefrescar_:=SL.__DB.__A_Integer(r("MsRefrescar")))
            f.MdiParent = Me.MdiParent
            f.Show()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
