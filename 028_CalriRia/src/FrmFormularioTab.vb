' An MDI host form whose child forms become pages of XtraTabbedMdiManager1. B1 adds blank child
' forms, BCerrar closes every child and then the host, and removing the last tab page also closes
' the host.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTabbedMdi
Imports SW

Public Class FrmFormularioTab

    Private Sub FrmFormularioTab_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click

        Cerrar()

    End Sub

    Private Function Cerrar() As Boolean

        Try

            ' Children are closed before the host; if any close throws, the loop stops, the host
            ' stays open and Cerrar returns False.
            For Each f As System.Windows.Forms.Form In Me.MdiChildren
                f.Close()
            Next

            Close()

            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return False
        End Try
    End Function

    Private Sub B1_Click(sender As Object, e As EventArgs) Handles B1.Click
        Try
            Dim fm As New System.Windows.Forms.Form
            ' MdiParent is set before Show so the new form opens as a child of this host.
            fm.MdiParent = Me
            fm.Show()

        Catch ex As Exception

        End Try


    End Sub

    ' Evento al cerrar una tab
    Private Sub XtraTabbedMdiManager1_PageRemoved(sender As Object, e As MdiTabPageEventArgs) Handles XtraTabbedMdiManager1.PageRemoved
        Try
            ' Comprobar número de pestañas abiertas.
            Dim nPaginas As Integer = XtraTabbedMdiManager1.Pages.Count
            Util.DarMensaje("Cerrando formulario " & nPaginas)
            ' The count is read after the page has gone, so closing the last tab gives zero and
            ' closes the host.
            If nPaginas <= 0 Then
                Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
