' A centre edit dialog keyed by type, third party and centre. The Load handler decides _EsNuevo
' and builds _FormDatos over the fields, and BAceptar later asks _FormDatos for the SET list, so
' Load must run before Accept. A new centre first gets its bare key row inserted, then takes the
' same UPDATE as an existing one. The BCentro* buttons of this form drive the contacts list, which
' queries by the same three key values.
Namespace StrTrazabilidad

    ' What FTercerosCentro does: reading the centre (_TipoTercero, _CodTercero,
    ' _CodCentro) into its fields (each field's Tag "C.<column>" names its column of the centres'
    ' table), saving the fields changed when accepted (a new one, with no _CodCentro, is created
    ' first with the type and centre typed), and the buttons that pick a field's code.
    Partial Class FTercerosCentro

        ''' <summary>
        ''' True while no centre row exists; set at load from an empty _CodCentro and cleared once
        ''' BAceptar inserts the key row, so a second Accept after a failed update goes straight to
        ''' the UPDATE instead of inserting again.
        ''' </summary>
        Private _EsNuevo As Boolean

        Private Sub FTercerosCentro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            Try
                ' The & "" turns a Nothing _CodCentro into "", so both Nothing and empty mean a
                ' new centre.
                _EsNuevo = (_CodCentro & "") = ""
                Dim dr As DataRow = Nothing
                If Not _EsNuevo Then
                    ' The three key columns select at most the one centre; only the first row is
                    ' read.
                    Dim dt As DataTable = _Sesion.Db.DataTable("SELECT * FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TIPO=" & _Sesion.Db.SQL.PonComillas(_TipoTercero & "") & " AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(_CodTercero & "") & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(_CodCentro), Nothing, "Table", False)
                    ' A missing centre closes the form before _FormDatos is built, so none of the
                    ' save path runs.
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        MsgBox("No existe el centro " & _TipoTercero & "," & _CodTercero & "," & _CodCentro)
                        Close()
                        Return
                    End If
                    dr = dt.Rows(0)
                    Text = "Centro " & _TipoTercero & " " & _CodTercero & " " & _CodCentro
                End If
                ' For a new centre dr stays Nothing and the fields start without data; _FormDatos
                ' is kept for BAceptar, which builds its SET list from it.
                _FormDatos = New DorraLor.__XtraForm.__Datos(Me, "C", dr, LCampo)
                LCodTercero.Text = _CodTercero
                If _EsNuevo Then TTipoTercero.Text = _TipoTercero
                ' The key can only be typed for a new centre; BTipoTercero_Click checks this same
                ' ReadOnly flag before opening its picker.
                TTipoTercero.ReadOnly = Not _EsNuevo
                TCodCentro.ReadOnly = Not _EsNuevo
            Catch ex As Exception
                ' A load error is shown and the form stays open.
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BAceptar_Click(sender As Object, e As EventArgs) Handles BAceptar.Click
            Try
                Dim Tabla As String = _ST.Core.Empresa.TablaCentros
                If _EsNuevo Then
                    ' Every part of the key is required; e.g. a blank centre code stops here with
                    ' nothing written.
                    If (_CodTercero & "") = "" OrElse TTipoTercero.Text.Trim = "" OrElse TCodCentro.Text.Trim = "" Then MsgBox("Indique el tercero, el tipo y el código del centro") : Return
                    ' The typed type must exist in the types table before any row is created.
                    If Not _ST.Core.Empresa.TiposTercero.Existe(TTipoTercero.Text.Trim, False) Then MsgBox("No existe el tipo de tercero " & TTipoTercero.Text) : Return
                    _TipoTercero = TTipoTercero.Text.Trim
                    _CodCentro = TCodCentro.Text.Trim
                    ' A zero result from NuevoRegistro is taken as failure: the method returns
                    ' with _EsNuevo still True, so the next Accept retries the insert with the key
                    ' as typed then.
                    If _Sesion.Db.NuevoRegistro(Tabla, {"COD_TIPO", "COD_TERCERO", "COD_CENTRO"}, {_TipoTercero, _CodTercero, _CodCentro}) = 0 Then Return
                    _EsNuevo = False
                End If
                ' An empty sDatos means no field to save and no UPDATE runs; the dialog still
                ' closes with OK.
                Dim sDatos As String = _FormDatos.AsignarValores(Me, Tabla, _Sesion.Db)
                If sDatos <> "" Then
                    ' The WHERE uses the key just stored in the fields, so a new centre's update
                    ' reaches the row inserted above.
                    _Sesion.Db.EjecutarSql("UPDATE " & Tabla & " SET " & sDatos & " WHERE COD_TIPO=" & _Sesion.Db.SQL.PonComillas(_TipoTercero) & " AND COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(_CodTercero) & " AND COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(_CodCentro))
                End If
                DialogResult = DialogResult.OK
                Close()
            Catch ex As Exception
                ' On error DialogResult is not set, so the form stays open with its input for
                ' another try.
                SW.Util.MostrarError(ex, "")
            End Try
        End Sub

        Private Sub BCancelar_Click(sender As Object, e As EventArgs) Handles BCancelar.Click
            ' Nothing was created: the caller reads an empty third party.
            If _EsNuevo Then _CodTercero = ""
            DialogResult = DialogResult.Cancel
            Close()
        End Sub

        Private Sub BCentroCoste_Click(sender As Object, e As EventArgs) Handles BCentroCoste.Click, BCentroCoste2.Click, BCentroCoste3.Click, BCentroCostePro.Click, BCentroCostePro2.Click, BCentroCostePro3.Click
            ' The box is found by name, button B<x> with box T<x>: BCentroCostePro2 fills
            ' TCentroCostePro2; with no such box the click does nothing.
            Dim t As Control = Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault
            If t IsNot Nothing Then _ST.Core.Empresa.CentrosCoste.WinPantallaSeleccionar(t, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BLocalizacion_Click(sender As Object, e As EventArgs) Handles BZona.Click, BZonaNielsen.Click
            StrT.Datos.Localizacion.Seleccionar(CType(sender, Control))
        End Sub

        Private Sub BFmt_Click(sender As Object, e As EventArgs) Handles BFmtAlbV.Click, BFmtAlbVII.Click, BFmtFraV.Click, BFmtTarifa.Click
            ' The report code is written only when both the box exists and a code was chosen.
            Dim t As Control = Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault
            Dim Cod As String = New DrameZa.ControlImpresion(_ST.Core.dbE).SeleccionaCodigoInforme()
            If t IsNot Nothing AndAlso Cod <> "" Then t.Text = Cod
        End Sub

        Private Sub BPais_Click(sender As Object, e As EventArgs) Handles BPais.Click
            Dim Cod As String = _ST.Core.Empresa.Paises.Seleccionar("", False, True)
            If Cod <> "" Then TPais.Text = Cod
        End Sub

        Private Sub BProvincia_Click(sender As Object, e As EventArgs) Handles BProvincia.Click
            ' The province picker is narrowed by the country typed at this moment, which may be
            ' blank.
            Dim Pais As String = TPais.Text
            Dim Cod As String = _ST.Core.Empresa.Provincias.Seleccionar("", Pais)
            If Cod <> "" Then TProvincia.Text = Cod
        End Sub

        Private Sub BLocalidad_Click(sender As Object, e As EventArgs) Handles BLocalidad.Click
            _ST.Core.Sistema.Localidades.WinPantallaSeleccionar(TLocalidad, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BTarifaLista_Click(sender As Object, e As EventArgs) Handles BTarifaLista.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifaLista, False, "", "Seleccione tarifa", "")
        End Sub

        ' The same "..." as FTercero's: the type of a new centre, agents, tariffs, invoicing type, payment, route, e-mail and web.
        Private Sub BTipoTercero_Click(sender As Object, e As EventArgs) Handles BTipoTercero.Click
            If Not TTipoTercero.ReadOnly Then _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoTercero, False, "")
        End Sub

        Private Sub BAgente_Click(sender As Object, e As EventArgs) Handles BAgente.Click, BAgente2.Click, BAgente3.Click, BComInterno.Click
            ' Same name pairing: BComInterno fills TComInterno, BAgente3 fills TAgente3.
            Dim t As TextBox = Controls.Find("T" & CType(sender, Control).Name.Substring(1), True).FirstOrDefault
            If t IsNot Nothing Then _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(t, False)
        End Sub

        Private Sub BTarifa_Click(sender As Object, e As EventArgs) Handles BTarifa.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifa, False, "", "Seleccione tarifa", "V")
        End Sub

        Private Sub BTarifaPVP_Click(sender As Object, e As EventArgs) Handles BTarifaPVP.Click
            StrT.Datos.Tarifas.Seleccionar(TTarifaPVP, False, "", "Seleccione tarifa", "")
        End Sub

        Private Sub BFormaPago_Click(sender As Object, e As EventArgs) Handles BFormaPago.Click
            StrT.Datos.FormasPago.Seleccionar(TFormaPago)
        End Sub

        Private Sub BTipoFacturacion_Click(sender As Object, e As EventArgs) Handles BTipoFacturacion.Click
            StrT.Datos.TiposFacturacion.Seleccionar(TTipoFacturacion, False)
        End Sub

        Private Sub BRuta_Click(sender As Object, e As EventArgs) Handles BRuta.Click
            _ST.Core.Empresa.Rutas.WinPantallaSeleccionar(TRuta, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
        End Sub

        Private Sub BEMail_Click(sender As Object, e As EventArgs) Handles BEMail_25.Click, BEMail_19.Click, BEMail_18.Click
            ' The number after the underscore pairs button and box: BEMail_19 reads TDato_19; an
            ' empty address opens nothing.
            Dim t As Control = Controls.Find("TDato_" & CType(sender, Control).Name.Split("_"c)(1), True).FirstOrDefault
            If t IsNot Nothing AndAlso t.Text <> "" Then _ST.Core.Utilidades.W_PantallaNuevoEMail(t.Text)
        End Sub

        Private Sub BWWW_Click(sender As Object, e As EventArgs) Handles BWWW.Click
            ' TDato_24 holds the web address, opened through the shell's "open" verb only when not
            ' empty.
            If TDato_24.Text <> "" Then SW.Sistema.EjecutarArchivo(TDato_24.Text, "", "", ProcessWindowStyle.Normal, "open", 0)
        End Sub

        ' The "..." of the notes pick one of the defined observations (TB_OBSERVACIONES) into the note.
        Private Sub BObs_Click(sender As Object, e As EventArgs) Handles BObsFraV2.Click
            ' On this form only the second invoice note has a picker.
            StrT.Datos.Observaciones.Seleccionar(TObsFraV2, "")
        End Sub

        ' The contacts tab: the centre's contacts (Lista), and the new, edit and delete of a contact; Copiar copies the list.
        Private Sub BContactosLista_Click(sender As Object, e As EventArgs) Handles BCentroLista.Click
            ' Handles BCentroLista's Click. Nothing key values go in as "", so before the centre
            ' has a code the query filters on an empty CENTRO.
            SW.Form.Control.LV.RellenaLV(LVContactos, ConsultaDT(_Sesion.Db, "SELECT CODIGO,NOMBRE FROM " & TablaContactos & " WHERE TERCERO=@p0 AND CENTRO=@p1 AND TIPO_TER=@p2 ORDER BY CODIGO", _CodTercero & "", _CodCentro & "", _TipoTercero & ""))
        End Sub

        Private Sub BContactosNuevo_Click(sender As Object, e As EventArgs) Handles BCentroNuevo.Click
            ' Only the third party code is passed, unlike Editar and Borrar; the list is refilled
            ' whatever the outcome.
            StrT.Datos.Terceros.Contactos.Nuevo(_CodTercero & "")
            BContactosLista_Click(sender, e)
        End Sub

        Private Sub BContactosEditar_Click(sender As Object, e As EventArgs) Handles BCentroEditar.Click
            If LVContactos.SelectedItems.Count = 0 Then Exit Sub
            ' The first column of the selected row is the contact's CODIGO; no result is checked
            ' and the list is always refilled.
            StrT.Datos.Terceros.Contactos.Editar(_CodTercero, _CodCentro, _TipoTercero, LVContactos.SelectedItems(0).Text)
            BContactosLista_Click(sender, e)
        End Sub

        Private Sub BContactosBorrar_Click(sender As Object, e As EventArgs) Handles BCentroBorrar.Click
            If LVContactos.SelectedItems.Count = 0 Then Exit Sub
            ' Deletes by the centre's key plus the selected CODIGO, then refills the list.
            StrT.Datos.Terceros.Contactos.Borrar(_CodTercero, _CodCentro, _TipoTercero, LVContactos.SelectedItems(0).Text, True)
            BContactosLista_Click(sender, e)
        End Sub

        Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
            SW.Form.Control.LV.Copiar(LVContactos)
        End Sub

    End Class

End Namespace
