' Menu and button handlers of the weighing form that narrow the article list to a chosen group,
' reopen the expiry-date prompt and start label-string generation. The group handlers set
' TipoGrupoArticulos, clear _grupoArticulos, let the user pick a group of that type on a touch
' screen, then call RellenaArticulos, so the list is rebuilt even when no group is picked.
Imports StrExtensiones

Namespace StrTrazabilidad
    Partial Class FOpPesaje
        Inherits System.Windows.Forms.Form

        Public Enum TiposOperacion
            Recepcion = 0
            Piezas = 1
            PT = 2
            Deposito = 3
        End Enum

        Private Sub GrupoArticulosMenuItem_Click(sender As Object, e As EventArgs) Handles GrupoArticulosMenuItem.Click
            Try
                Dim s As String
                ' Only Piezas and PT read a configured group type, from the PZ_ or PT_ parameter;
                ' any other operation gets a message and nothing changes.
                Select Case _Operacion
                    Case TiposOperacion.Piezas
                        s = _ST.Core.ParametroConfiguracion("PZ_TipoGrupoArt")

                    Case TiposOperacion.PT
                        s = _ST.Core.ParametroConfiguracion("PT_TipoGrupoArt")

                    Case Else
                        MsgBox("No disponible para el tipo de operación " & _Operacion.ToString())
                        Return
                End Select

                ' An empty parameter falls back to asking the user for the group type; cancelling
                ' that too skips the refill entirely.
                If s = "" Then s = _ST.Core.Empresa.Articulos.WinPantallaSeleccionarTipoGrupo()

                If s <> "" Then
                    TipoGrupoArticulos = s
                    ' Cleared before the pick so a cancelled group selection keeps no group from
                    ' an earlier choice.
                    _grupoArticulos = ""
                    s = _ST.Core.Empresa.Articulos.Grupos.WinPantallaSeleccionarTactil(Nothing, "TipoGrupo=" & TipoGrupoArticulos.SQL_EntreComillas(), "", "{CampoCodigo}", "Grupo,Nombre")
                    If s <> "" Then _grupoArticulos = s

                    RellenaArticulos()
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Same flow as the menu handler, but it always asks for the group type, whatever the
        ''' current operation.
        ''' </summary>
        Private Sub BGrupo_Click(sender As Object, e As EventArgs)
            Try
                Dim s As String = _ST.Core.Empresa.Articulos.WinPantallaSeleccionarTipoGrupo()
                If s <> "" Then
                    TipoGrupoArticulos = s
                    _grupoArticulos = ""
                    s = _ST.Core.Empresa.Articulos.Grupos.WinPantallaSeleccionarTactil(Nothing, "TipoGrupo=" & TipoGrupoArticulos.SQL_EntreComillas(), "", "{CampoCodigo}", "Grupo,Nombre")
                    If s <> "" Then _grupoArticulos = s

                    RellenaArticulos()
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex)
            End Try
        End Sub

        Private Sub CambiarFechaCaducidadMenuItem_Click(sender As Object, e As EventArgs) Handles CambiarFechaCaducidadMenuItem.Click
            frmDatosOrigen.PreguntarFechaCaducidad()
        End Sub

        ''' <summary>
        ''' Both string-of-labels handlers share GenerarRistraEtiquetasPiezas and differ only in the
        ''' Boolean they pass.
        ''' </summary>
        Private Sub GenerarRistraDeEtiquetasDePiezaToolStripMenuItem_Click(sender As Object, e As EventArgs)
            GenerarRistraEtiquetasPiezas(False)
        End Sub

        Private Sub GenerarRistraHijasMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarRistraHijasMenuItem.Click
            GenerarRistraEtiquetasPiezas(True)
        End Sub
    End Class
End Namespace
