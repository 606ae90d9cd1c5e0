' Dialog that asks the user for a third party and returns the choice to its caller. On load, two
' search helpers tie the third-party type and third-party collections of the current company to
' their combo and label controls, and all result labels are cleared. Accept copies the label texts
' into the public z_ fields, sets DialogResult to OK and closes. The caller should read those
' fields only after the dialog returns OK.
Imports DevExpress.Data.Linq.Helpers
Imports DevExpress.XtraEditors
Imports DorraLor
Imports CalriRia
Imports CalriRia.Logistica
Imports NorsaNia
Imports SW.Form

Namespace StrTrazabilidad
Public Class XF_TerceroPreguntar

	Private _BusquedaTipoTercero As __BusquedaMaestro
	Private _BusquedaTercero As __BusquedaMaestro

	''' <summary>
	''' These results stay Nothing if the dialog is cancelled, because only a successful Accept
	''' assigns them.
	''' </summary>
	Public z_Tipo As String
	Public z_TipoNombre As String
	Public z_Tercero As String
	Public z_TerceroNombre As String
	Public z_Centro As String
	Public z_CentroNombre As String

	Private Sub XF_TerceroPreguntar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		Try

			_BusquedaTipoTercero = New __BusquedaMaestro(_ST.Core.Empresa.TiposTercero, Me.CoTipo, Me.LTipo, Me.LTipoNombre, Me.LNTipos, 300)
			_BusquedaTercero = New __BusquedaMaestro(_ST.Core.Empresa.Terceros, Me.CoTercero, Me.LTercero, Me.LTerceroNombre, Me.LNTerceros, 300)

		Catch ex As Exception
			SW.Util.MostrarError(ex, "")

		Finally

			' Finally runs even when a helper constructor throws, so the labels always start
			' empty.
			Me.LTipo.Text = ""
			Me.LTipoNombre.Text = ""
			Me.LTercero.Text = ""
			Me.LTerceroNombre.Text = ""
			Me.LNTerceros.Text = ""
			Me.LCentro.Text = ""
			Me.LCentroNombre.Text = ""

		End Try

	End Sub

	Private Sub BBI_Cancelar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cancelar.ItemClick
		Try
			' Cancel lets the caller tell this close apart from a successful Accept.
			Me.DialogResult = DialogResult.Cancel
			Me.Close()
		Catch ex As Exception

		End Try
	End Sub

	Private Sub BBI_Aceptar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Aceptar.ItemClick
		PulsarAceptar()
	End Sub

	Private Function PulsarAceptar() As Boolean
		Try

			' The third-party code is the only required value. Without it, a 3000 ms alert appears
			' at the bottom right and the dialog stays open.
			If Me.LTercero.Text <> "" Then

				Me.z_Tipo = Me.LTipo.Text
				Me.z_TipoNombre = Me.LTipoNombre.Text

				Me.z_Tercero = Me.LTercero.Text

				If Me.z_Tercero <> "" Then
					Me.z_TerceroNombre = Me.LTerceroNombre.Text
				End If

				Me.z_Centro = Me.LCentro.Text

				' The centre name is copied only when a centre code exists.
				If Me.z_Centro <> "" Then


					Me.z_CentroNombre = Me.LCentroNombre.Text
				End If

				' DialogResult is set before Close so that ShowDialog returns OK.
				Me.DialogResult = DialogResult.OK
				Me.Close()

			Else

				__XtraAlerta.sh_mostrar(Me, "Faltan datos", "No se ha indicado el tercero", "", Nothing, Nothing, 3000, DevExpress.XtraBars.Alerter.AlertFormLocation.BottomRight)

			End If

		Catch ex As Exception

		End Try
	End Function


	Public Sub New()
		' Llamada necesaria para el diseñador.
		InitializeComponent()

		' Agregue cualquier inicialización después de la llamada a InitializeComponent().
		Posicion.generarEventosMantenerPosicion(Me)
		AmpliarSystemMenu(Me)
	End Sub

	Private Sub CoTipo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoTipo.SelectedIndexChanged

	End Sub

	Private Sub XF_TerceroPreguntar_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
		Try

			Select Case e.KeyCode

				Case Keys.F3

				Case Else
			End Select

		Catch ex As Exception

		End Try

	End Sub
End Class
End Namespace
