''' <summary>
''' Imports from _DbBuzon through _Mitabex: if ChImportarClientes is checked, third parties are
''' imported first, then invoices or delivery notes, with TSL_Info naming the step and TSPB_Info and
''' TSL_InfoN passed on for progress. Both fields are public and never set here, so they must be
''' assigned before a button is clicked.
''' </summary>
Public Class FBuzonFraImportar
    Public _Mitabex As CnxMitabex
    Public _DbBuzon As SW.__DB

#Region "Eventos"

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub TSB_ImportarFraV_Click(sender As Object, e As EventArgs) Handles TSB_ImportarFraV.Click
        Try
            If ChImportarClientes.Checked Then
                TSL_Info.Text = "Importando clientes"
                ' Refresh repaints the status text before the long import call runs on the UI
                ' thread.
                Me.Refresh()
                _Mitabex.BuzonImportarTerceros(_DbBuzon, False, False)
            End If

            TSL_Info.Text = "Importando facturas"
            Me.Refresh()
            _Mitabex.BuzonImportarFacturas(_DbBuzon, ChInfoLineas.Checked, TSPB_Info, TSL_InfoN)
        Catch ex As Exception
            ' A failure skips the remaining steps, and this handler rolls nothing back.
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_ImportarAlbV_Click(sender As Object, e As EventArgs) Handles TSB_ImportarAlbV.Click
        Try
            If ChImportarClientes.Checked Then
                TSL_Info.Text = "Importando clientes"
                Me.Refresh()
                _Mitabex.BuzonImportarTerceros(_DbBuzon, False, False)
            End If

            TSL_Info.Text = "Importando albaranes"
            Me.Refresh()
            _Mitabex.BuzonImportarAlbV(_DbBuzon, TSPB_Info, TSL_InfoN)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

End Class
