' Opens the document selected in the contract form's documents grid, using the first column of the
' current row as the document id. When RaCompraVenta is on its first option, the document is
' edited by starting StrTrazabilidad.exe; otherwise it is edited in-process and the list is then
' reloaded.
Imports DevExpress.Utils
Imports StrControles
Imports DorraLor
Imports NorsaNia
Partial Public Class frmContrato
	Inherits DevExpress.XtraEditors.XtraForm

	Private Sub BAbrirDoc_Click(sender As Object, e As EventArgs) Handles BAbrirDoc.Click
		Try
			Dim dr = _strGridDocs.FilaActual()
			If dr Is Nothing Then
				SW.Util.DarMensaje("No hay documento")
				Return
			End If

			Dim iddoc = dr(0).ToString

			' Only the in-process branch calls RellenaDocs; the grid is not reloaded after
			' launching the external executable.
			If RaCompraVenta.SelectedIndex = 0 Then
				Dim exePath As String = My.Application.Info.DirectoryPath + "\StrTrazabilidad.exe"
				SW.Sistema.EjecutarArchivo(exePath, "USUARIO:" & _core.Identificacion.Usuario.Codigo & " INICIAR:ALBC:EDITAR:" + iddoc, "", ProcessWindowStyle.Normal, "open", 0)
			Else
				Dim frm As Form = Nothing
				_core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(iddoc, frm)

				RellenaDocs("")
			End If
		Catch ex As Exception
			SW.Util.MostrarError(ex, "")
		End Try
	End Sub


End Class
