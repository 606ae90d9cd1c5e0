' Handles the movement form's dialog events: cancelling, shortcut keys, loading, picking a date
' and choosing a lot. Load builds the lookup helpers, combos and the three grid managers that
' FormClosing later uses to save grid layouts. F3 routes to BAceptar_Click or BFinalizar_Click
' depending on the selected tab. Both lot buttons fill their text box from a selection query and
' then call ColocaCliente.
Imports DorraLor.ClXtraEditors

Namespace StrTrazabilidad
Partial Public Class FDepoMovimiento
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Boton Cancelar"
    ''' <summary>
    ''' DialogResult is set before Close so that a caller showing the form modally receives Cancel.
    ''' Any exception is swallowed.
    ''' </summary>
    Private Sub BCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCancelar.Click

        Try

            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
        End Try

    End Sub
#End Region
    ''' <summary>
    ''' Runs on every close, including Cancel. The managers are created in Load, so if Load failed
    ''' before creating them, the first Nothing manager throws. The empty Catch hides that error and
    ''' skips the remaining saves.
    ''' </summary>
    Private Sub FDepoMovimiento_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            _StrGridDepo.GuardarLayout()
            _StrGridProcesar.GuardarLayout()
            _StrGridResumen.GuardarLayout()

        Catch ex As Exception
        End Try
    End Sub

#Region "Teclas rapidas"
    ''' <summary>
    ''' F3 does nothing on tabs other than the main data tab and the summary tab. The called
    ''' handlers receive Nothing for both sender and args.
    ''' </summary>
    Private Sub FDepoMovimiento_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode


                Case Keys.F3

                    If XtraTabControl1.SelectedTabPage Is XtraTabPageDatosPrincipales Then
                        BAceptar_Click(Nothing, Nothing)
                    ElseIf XtraTabControl1.SelectedTabPage Is XtraTabPageResumen Then
                        BFinalizar_Click(Nothing, Nothing)
                    End If

            End Select

        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Load"
    Private Sub FDepoMovimiento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Any error in Load is shown to the user. The steps after the failing one are skipped,
        ' leaving those controls unfilled.
        Try

            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha)

            ' The "d" format gives the short date of the current culture.
            TFecha.Text = Format(Now, "d")

            ' Origin lookups: a third-party type helper and a third-party helper. Each one is
            ' bound to a combo and its code, name and count labels.
            _BusquedaTipoTercero = New NorsaNia.__BusquedaMaestro(ModGlobal._ST.Core.Empresa.TiposTercero, CoTipoTercero, LCodTipoTercero, LNombreTipoTercero, LNTiposTercero, 300)

            _BusquedaTercero = New NorsaNia.__BusquedaMaestro(ModGlobal._ST.Core.Empresa.Terceros, CoTercero, LCodTercero, LNombreTercero, LNTerceros, 300)
            ' The default third-party type is copied into its code label. The third-party and
            ' centre labels are cleared so no stale values show.
            CoTipoTercero.Text = StrT.Doc.Depo.DimeTipoTerceroDefecto()
            LCodTipoTercero.Text = CoTipoTercero.Text
            LCodTercero.Text = ""
            LNombreTercero.Text = ""
            LNTerceros.Text = ""
            LCodCentro.Text = ""
            LNombreCentro.Text = ""

            ' Destination lookups mirror the origin pair, using their own combo and labels.
            _BusquedaDestTipoTercero = New NorsaNia.__BusquedaMaestro(ModGlobal._ST.Core.Empresa.TiposTercero, CoDestTipo, LDestTipo, LDestTipoNombre, LdestNTipos, 300)
            _BusquedaDestTercero = New NorsaNia.__BusquedaMaestro(ModGlobal._ST.Core.Empresa.Terceros, CoDestTercero, LDestTercero, LDestTerceroNombre, LDestNTerceros, 300)

            LDestTercero.Text = ""
            LDestTerceroNombre.Text = ""
            LDestNTerceros.Text = ""

            LDestCentro.Text = ""
            LDestCentroNombre.Text = ""

            ' The combo is first filled with fixed row limits. The next line then replaces the
            ' text with the configured parameter value.
            ComboRellenar(TTop, {"", "100", "1000", "100000"}, True, "", True, False, False)
            TTop.Text = ModGlobal._ST.Core.ParametroConfiguracion("DepoSalNumRegLista")

            ' Each manager is keyed by a layout name with the "Defecto" variant.
            _StrGridDepo = New DorraLor.XtraGridManager(GridDepo, ModGlobal._Sesion.Db, "DepoCliEnDeposito", "Defecto", "")
            _StrGridProcesar = New DorraLor.XtraGridManager(GridProcesar, ModGlobal._Sesion.Db, "DepoCliProcesar", "Defecto", "")
            _StrGridResumen = New DorraLor.XtraGridManager(GridResumen, ModGlobal._Sesion.Db, "DepoCliProcesarRes", "Defecto", "")

            ' ToString is called on the value returned for the process in _Proceso.
            LProcesoPrevio.Text = ModGlobal._Sesion.Depositos.DepProcesos.ValorCampo(_Proceso, "ProcesoPrevio", False).ToString()
            LUbicacionDefecto.Text = ModGlobal._Sesion.Depositos.DepProcesos.ValorCampo(_Proceso, "Ubicacion", False).ToString()

            ' When a default location exists, it is matched with LIKE, so it may contain %
            ' wildcards. For example, "A%" lists every depot location starting with A.
            Dim CondUb As String = "{OmitirAnulados} AND CH_DEPOSITO=1"
            If LUbicacionDefecto.Text <> "" Then
                CondUb = CondUb & " AND COD_UBICACION LIKE " & ModGlobal._Sesion.Db.SQL.PonComillas(LUbicacionDefecto.Text)
            End If
            ModGlobal._ST.Core.Empresa.Ubicaciones.WinRellenaCombo(CoUbicacion, True, CondUb, "{CampoNombre}", False, True, "", "", False)
            ' Only a literal location is preselected. With "A01", the combo shows A01. With "A%",
            ' the user must choose.
            If LUbicacionDefecto.Text <> "" AndAlso InStr(LUbicacionDefecto.Text, "%") = 0 Then
                CoUbicacion.Text = LUbicacionDefecto.Text
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Boton Fecha"
    Private Sub BFecha_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha.Click

        Try

            Dim _Fecha As String = ""
            ' TFecha keeps its current text when the calendar returns False.
            If SW.Util.MostrarCalendario(_Fecha) Then
                TFecha.Text = _Fecha
            End If


        Catch ex As Exception
        End Try

    End Sub
#End Region


#Region "Boton Seleccion Lote"
    Private Sub BLote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLote.Click
        Try

            Dim Cons As String

            ' Lists the lots of elements that have no exit depot yet, along with their entry depot
            ' and the third party from its header. The chosen lot goes into TLote.
            Cons = "SELECT DISTINCT E.LOTE,E.LOTE2,E.FECHA_ENTRADA,E.COD_DEPO_E,C.COD_TERCERO"
            Cons = Cons & " FROM TB_DEPO_ELEM E"
            Cons = Cons & " JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E"
            Cons = Cons & " WHERE E.COD_DEPO_S IS NULL"
            Cons = Cons & " ORDER BY LOTE"

            ModGlobal._ST.Core.Utilidades.W_Seleccion("DepoCliSelLote", "Defecto", TLote, Cons, TLote.Text, "SELECCIONE LOTE", False, Nothing, "")

            ' Called whether or not a lot was chosen in the selection window.
            ColocaCliente()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region

#Region "Boton Seleccion Lote2"
    Private Sub BLote2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLote2.Click
        Try

            Dim Cons As String

            ' Same query as BLote, but with LOTE2 first and used for sorting. The selection also
            ' receives TLote.
            Cons = "SELECT DISTINCT E.LOTE2,E.LOTE,E.FECHA_ENTRADA,E.COD_DEPO_E,C.COD_TERCERO"
            Cons = Cons & " FROM TB_DEPO_ELEM E"
            Cons = Cons & " JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E"
            Cons = Cons & " WHERE E.COD_DEPO_S IS NULL"
            Cons = Cons & " ORDER BY LOTE2"

            ModGlobal._ST.Core.Utilidades.W_Seleccion("DepoCliSelLote2", "Defecto", TLote2, Cons, TLote2.Text, "SELECCIONE LOTE2", False, TLote, "")

            ColocaCliente()

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
#End Region


End Class
End Namespace
