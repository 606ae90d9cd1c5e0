' Drives a traceability search form. On load it checks the "ACCESO_TRANSFORMACION" permission and
' closes if the check fails; otherwise it sets the date range, fills the combos, chooses the
' source table and applies configuration and module switches. The F5 key and the refresh bar
' button both call RehacerLista. DimeTabla gives the partida selector its table name, falling back
' to "ELEM_RECEPCION".
Imports DevExpress.XtraBars
Imports DorraLor.ClXtraEditors
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class XF_Escandallo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Any exception raised while closing is swallowed, so closing never shows an error.
    ''' </summary>
    Private Sub BBI_Cerrar_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_Cerrar.ItemClick
        Try

            Me.Close()
        Catch ex As Exception
        End Try

    End Sub
    Private Sub XF_Escandallo_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try

            ' F5 runs the same refresh as BBI_RehacerLista.
            Select Case e.KeyCode
                Case Keys.F5
                    RehacerLista()
            End Select
        Catch ex As Exception
        End Try

    End Sub
    Private Sub XF_Escandallo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' The permission check comes first, and Exit Sub stops the rest of the setup once
            ' Close has been requested.
            If Not _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_TRANSFORMACION", True) Then
                Me.Close()
                Exit Sub
            End If

            GrFecha.MostrarCampoFecha("Fecha_producción")

            TLote.CargarFuncionesMostrarF12()
            TLote2.CargarFuncionesMostrarF12()
            TSeriePr.CargarFuncionesMostrarF12()
            TParte.CargarFuncionesMostrarF12()
            TPartida.CargarFuncionesMostrarF12()
            TDespiece.CargarFuncionesMostrarF12()
            TOperario.CargarFuncionesMostrarF12()
            TArticuloMP.CargarFuncionesMostrarF12()
            TArticuloPT.CargarFuncionesMostrarF12()

            ' Both bounds get today's core date in short-date format "d", so the form opens on a
            ' single-day range.
            GrFecha.FechaDesde = Format(_ST.Core.Fecha, "d")
            GrFecha.FechaHasta = Format(_ST.Core.Fecha, "d")

            LInfo.Caption = ""

            ' The format-change button is visible only to administrators.
            If _ST.Core.Sistema.EsAdministrador(True, "") Then
                BBI_ModificarFormato.Visibility = BarItemVisibility.Always
            Else
                BBI_ModificarFormato.Visibility = BarItemVisibility.Never
            End If
            Call ModCombos.RellenaComboOrigen(CoOrigenMP, True)
            Call ModCombos.RellenaComboDestino(CoDestinoPT)

            Call ModCombos.RellenaComboEtapas(CoOrigenMPDetalle, "PE-")
            Call ModCombos.RellenaComboEtapas(CoDestinoMPDetalle, "PE-")
            ' After their "PE-" stages are loaded, only CoDestinoMPDetalle and CoOrigenPTDetalle
            ' are also given these four names. The other two detail combos keep just the "PE-"
            ' stages.
            Dim v = {"Despiece", "Fileteado", "Pulido", "Salmuera"}
            CoDestinoMPDetalle.ComboRellenar(v, False, "", False, False, False)

            Call ModCombos.RellenaComboEtapas(CoOrigenPTDetalle, "PE-")
            CoOrigenPTDetalle.ComboRellenar(v, False, "", False, False, False)
            Call ModCombos.RellenaComboEtapas(CoDestinoPTDetalle, "PE-")

            ' A non-empty TablaDuplicaElemento takes priority. Otherwise TablaPesadas is used.
            Dim Tbl As String = _ST.Core.ParametroConfiguracion("TablaDuplicaElemento")
            If Not Tbl = "" Then
                CoTabla.EditValue = Tbl
            Else
                CoTabla.EditValue = _ST.Core.ParametroConfiguracion("TablaPesadas")
            End If

            BTrazabilidad.Visible = _ST.Core.ParametroConfiguracion("VerTrazabilidad").A_Boolean

            ' "Reagrupacion" is offered only when the Prod_Reagrupacion module is active.
            ' Otherwise the selector is hidden but still filled, with "Transformacion" selected.
            Dim Tipos$()
            If _ST.Modulos.EstaActivado("Prod_Reagrupacion") Then ' Parametrizable
                Tipos = {"Transformacion", "Reagrupacion"}
            Else
                Tipos = {"Transformacion"}
                LTipoEscandallo.Visible = False
                CoTipoEscandallo.Visible = False
            End If
            CoTipoEscandallo.ComboRellenar(Tipos, False, "Transformacion", False, False, False)
            TTipoTr.Text = _ST.Core.TipoTransformacion
            TProceso.Text = _ST.Core.Proceso
            ' The fields are filled from core values first, so locking keeps those values on
            ' display.
            If _ST.Core.ParametroConfiguracion("BloquearProceso").A_Boolean Then
                TTipoTr.Enabled = False
                TProceso.Enabled = False
            End If
        Catch ex As Exception
            ' Unlike the small handlers above, setup errors are reported to the user.
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Private Sub BBI_RehacerLista_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BBI_RehacerLista.ItemClick
        Call RehacerLista()
    End Sub
    Private Sub TSeriePr_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TSeriePr.ButtonClick
        Call _ST.Core.Empresa.Produccion.SeriesProd.WinPantallaSeleccionar(TSeriePr, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub TPartida_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TPartida.ButtonClick
        ' The partida picker is limited to the current date range and to the table chosen by
        ' DimeTabla.
        Call StrT.Datos.Produccion.SeleccionarPartidaT(TPartida, True, GrFecha.FechaDesde, GrFecha.FechaHasta, DimeTabla())
    End Sub
    Private Function DimeTabla() As String
        Try
            ' A null EditValue makes ToString throw. The catch reports it and also returns
            ' "ELEM_RECEPCION", the same as for an empty value.
            Dim tabla = CoTabla.EditValue.ToString.Trim
            If tabla = "" Then tabla = "ELEM_RECEPCION"
            Return tabla
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return "ELEM_RECEPCION"
        End Try
    End Function

End Class
End Namespace
