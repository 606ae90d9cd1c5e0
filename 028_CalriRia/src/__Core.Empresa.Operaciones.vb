' Opens three modal windows of the operations area, each given the shared __Core: box labelling
' for packaging, the pallet regrouping assistant and pallet grouping. Each method returns True
' once its dialog closes, whatever the user did, and returns False only when an exception was
' raised and shown.
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Operaciones

            'PARA ETIQUETAR LAS CAJAS DE LOS EMBALAJES
            Public Function WinPantallaEtiquetarCajasE2() As Boolean
                Try
                    Dim Dlg As New FrmEtiquetasCajasE2(_core)
                    ' The dialog result is ignored, so True does not mean that the user confirmed
                    ' anything.
                    Dlg.ShowDialog()
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
            Public Function WinPantallaReagrupaciones() As Boolean
                Try
                    Dim Dlg As New FrmAsistenteAgrupacionPalets(_core)
                    Dlg.ShowDialog()
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            Public Function WinPantallaAgruparPalets() As Boolean
                Try
                    Dim Dlg As New FrmAgruparPalets(_core)
                    Dlg.ShowDialog()
                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return False
                End Try
            End Function
        End Class
    End Class

End Class
