' Event handlers of the animal-line form: chooser buttons that fill a code box and then refresh
' its name, TextChanged handlers that blank stale names, the live age and age-class display, the
' incidences list in LvInc, and the intervention and release of the carcass. Several names are
' refreshed by calling the matching Leave handler directly, because setting a box's text from code
' does not move focus. The age class is placed in CoClasifEdad as "line-code" text, the form the
' grading save splits.
Namespace StrTrazabilidad

    ' The handlers of FMatVPartidaLinea: the choosers of its fields, the
    ' names and age shown as they change, the animal's incidences, intervention and release.
    Partial Public Class FMatVPartidaLinea

        Private Sub BCodTerceroNacimiento_Click(sender As Object, e As EventArgs) Handles BCodTerceroNacimiento.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCodTerceroNacimiento, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
            ' The chooser sets the text from code, which fires TextChanged and blanks the name;
            ' calling Leave fills it again.
            TCodTerceroNacimiento_Leave(Nothing, Nothing)
        End Sub

        Private Sub BCodTerceroUltimaExpl_Click(sender As Object, e As EventArgs) Handles BCodTerceroUltimaExpl.Click
            _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCodTerceroUltimaExpl, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
            TCodTerceroUltimaExpl_Leave(Nothing, Nothing)
        End Sub

        ''' <summary>
        ''' The calendar edits a copy of the text, which is written back only when the calendar
        ''' returns True.
        ''' </summary>
        Private Sub BFechaNacimiento_Click(sender As Object, e As EventArgs) Handles BFechaNacimiento.Click
            Dim f As String = TFechaNacimiento.Text
            If SW.Util.MostrarCalendario(f) Then TFechaNacimiento.Text = f
        End Sub

        Private Sub BSexo_Click(sender As Object, e As EventArgs) Handles BSexo.Click
            StrT.Doc.MatV.Sexos.Seleccionar(TSexo)
        End Sub

        Private Sub BRaza_Click(sender As Object, e As EventArgs) Handles BRaza.Click
            _ST.Core.Utilidades.Seleccionar(TRaza, "Raza,Descripcion", "MV_Razas", "", "", "Raza", "Seleccione raza", False)
            ColocaRaza()
        End Sub

        ''' <summary>
        ''' Handles both TextChanged and Leave, so the sex name follows every keystroke.
        ''' </summary>
        Private Sub TSexo_TextChanged(sender As Object, e As EventArgs) Handles TSexo.TextChanged, TSexo.Leave
            ColocaSexo()
        End Sub

        Private Sub TRaza_Leave(sender As Object, e As EventArgs) Handles TRaza.Leave
            ColocaRaza()
        End Sub

        Private Sub TPaisCri_Leave(sender As Object, e As EventArgs) Handles TPaisCri.Leave
            ColocaPaisCri()
        End Sub

        Private Sub TCodArticulo_Leave(sender As Object, e As EventArgs) Handles TCodArticulo.Leave
            LArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(TCodArticulo.Text)
        End Sub

        ''' <summary>Clears the stale name while typing; Leave fills it again.</summary>
        Private Sub TCodTerceroNacimiento_TextChanged(sender As Object, e As EventArgs) Handles TCodTerceroNacimiento.TextChanged
            LCodTerceroNacimiento.Text = ""
        End Sub

        Private Sub TCodTerceroUltimaExpl_TextChanged(sender As Object, e As EventArgs) Handles TCodTerceroUltimaExpl.TextChanged
            LCodTerceroUltimaExpl.Text = ""
        End Sub

        ''' <summary>The animal's age in months and in days today, from its birth date.</summary>
        Private Sub TFechaNacimiento_TextChanged(sender As Object, e As EventArgs) Handles TFechaNacimiento.TextChanged
            ' Edad returns days and months through its arguments. When the date is invalid or Edad
            ' returns False both labels are blanked, and LDias shows only when LMeses does.
            Dim dias, meses As Integer
            LMeses.Text = If(IsDate(TFechaNacimiento.Text) AndAlso StrT.Doc.MatV.Edad(CDate(TFechaNacimiento.Text), Today, dias, meses), meses & " meses", "")
            LDias.Text = If(LMeses.Text <> "", dias & " días", "")
        End Sub

        ''' <summary>The age class of the animal's age, sex and country of birth, as the grading picks it (Edad.DimeLinea).</summary>
        Private Sub LMeses_TextChanged(sender As Object, e As EventArgs) Handles LMeses.TextChanged, LSexoNombre.TextChanged
            ' Runs when the months label or the sex name changes, and recomputes the age itself,
            ' since the labels hold only display text.
            Dim dias, meses As Integer, cod As String = ""
            If Not (IsDate(TFechaNacimiento.Text) AndAlso StrT.Doc.MatV.Edad(CDate(TFechaNacimiento.Text), Today, dias, meses)) Then Return
            Dim lin As Integer = StrT.Doc.MatV.Clasificacion.Edad.DimeLinea("VACUNO", TSexo.Text, TPaisOri.Text, meses, dias, cod)
            If lin <> 0 Then SW.Form.Control.Combo.Situar(CoClasifEdad, lin & "-" & cod)
        End Sub

        Private Sub CoClasifEdad_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoClasifEdad.SelectedIndexChanged
            LClasifEdadNombre.Text = StrT.Doc.MatV.Clasificacion.Edad.DimeNombre("VACUNO", CInt(Val(CoClasifEdad.Text)))
        End Sub

        Private Sub TSB_IncLista_Click(sender As Object, e As EventArgs) Handles TSB_IncLista.Click
            StrT.Doc.MatV.Incidencias.RellenaLvInc(LvInc, z_Partida, z_Linea)
        End Sub

        Private Sub TSB_IncNuevo_Click(sender As Object, e As EventArgs) Handles TSB_IncNuevo.Click
            ' The list is reloaded only when the incidence window returns True.
            If StrT.Doc.MatV.Incidencias.PantallaNuevaIncidencia(StrT.Doc.MatV.Procesos.Crotales, z_Partida, z_Linea) Then TSB_IncLista_Click(Nothing, Nothing)
        End Sub

        Private Sub TSB_IncEditar_Click(sender As Object, e As EventArgs) Handles TSB_IncEditar.Click
            If LvInc.SelectedItems.Count = 0 Then Return
            ' The first column of the selected row is passed as the incidence's key.
            If StrT.Doc.MatV.Incidencias.PantallaEditarIncidencia(StrT.Doc.MatV.Procesos.Crotales, z_Partida, z_Linea, LvInc.SelectedItems(0).Text) Then TSB_IncLista_Click(Nothing, Nothing)
        End Sub

        Private Sub TSB_IncBorrar_Click(sender As Object, e As EventArgs) Handles TSB_IncBorrar.Click
            If LvInc.SelectedItems.Count = 0 Then Return
            If StrT.Doc.MatV.Incidencias.BorrarIncidencia(z_Partida, z_Linea, LvInc.SelectedItems(0).Text) Then TSB_IncLista_Click(Nothing, Nothing)
        End Sub

        ''' <summary>The decommissions of the animal (its incidences with their decommissioned net), editable.</summary>
        Private Sub TSB_Decomisos_Click(sender As Object, e As EventArgs) Handles TSB_Decomisos.Click
            ' The list is reloaded after the decommissions window whatever that window does.
            StrT.Doc.MatV.Incidencias.Mostrar(z_Partida, z_Linea, True)
            TSB_IncLista_Click(Nothing, Nothing)
        End Sub

        Private Sub BEditarRegistro_Click(sender As Object, e As EventArgs) Handles BEditarRegistro.Click
            ' The generic record editor works directly on this line's row; the form is reloaded
            ' only when it returns True, so the screen matches the stored row.
            If New SW.FEdRegistro().EditarRegistro(_Sesion.Db, "SELECT * FROM MV_PartidasLin WHERE Id=" & z_Partida & " AND Linea=" & z_Linea, "Editar registro") Then RellenaLinea()
        End Sub

        ''' <summary>Intervenir: the carcass is held with its reason, date and user; Liberar releases it.</summary>
        Private Sub BIntervenir_Click(sender As Object, e As EventArgs) Handles BIntervenir.Click
            ' @p0 to @p4 take the arguments in order: lot, line, current time, user and reason.
            EjecutarParam(_Sesion.Db, "UPDATE MV_PartidasLin SET Intervenida=1,FechaIntervencion=@p2,UsuarioIntervencion=@p3,MotivoIntervencion=@p4 WHERE Id=@p0 AND Linea=@p1",
                          z_Partida, z_Linea, Now, _ST.Usuario, TMotivoIntervencion.Text)
            RellenaLinea()
        End Sub

        Private Sub BLiberar_Click(sender As Object, e As EventArgs) Handles BLiberar.Click
            ' Only the flag is reset and the release stamped; the intervention's date, user and
            ' reason stay in the row.
            EjecutarParam(_Sesion.Db, "UPDATE MV_PartidasLin SET Intervenida=0,FechaLiberacion=@p2,UsuarioLiberacion=@p3 WHERE Id=@p0 AND Linea=@p1",
                          z_Partida, z_Linea, Now, _ST.Usuario)
            RellenaLinea()
        End Sub

        ''' <summary>The line's flag (Intervenida), as the two buttons write it, shown whenever its dates are loaded.</summary>
        Private Sub TFechaIntervencion_EditValueChanged(sender As Object, e As EventArgs) Handles TFechaIntervencion.EditValueChanged, TFechaLiberacion.EditValueChanged
            ' The flag is read back from the row, not from the dates, so loading either date
            ' control refreshes the checkbox.
            ChCanalIntervenida.Checked = _Sesion.Db.A_Boolean(StrT.Doc.MatV.Partidas.Linea.DimeValorCampo(z_Partida, z_Linea, "Intervenida"))
        End Sub

        ''' <summary>An intervened carcass shows "Canal intervenida" and can be released.</summary>
        Private Sub ChCanalIntervenida_CheckedChanged(sender As Object, e As EventArgs) Handles ChCanalIntervenida.CheckedChanged
            ' The checkbox is shown only while the carcass is intervened, and Liberar is enabled
            ' only then.
            ChCanalIntervenida.Visible = ChCanalIntervenida.Checked
            BLiberar.Enabled = ChCanalIntervenida.Checked
        End Sub

        ''' <summary>The farmer of the farm typed, found as a new line's is on saving (DimeExplotacion).</summary>
        Private Sub TExplotacionNacimiento_Leave(sender As Object, e As EventArgs) Handles TExplotacionNacimiento.Leave
            Dim cod As String = ""
            ' DimeExplotacion returns the farmer's code through cod. Setting the code box fires
            ' its TextChanged, which blanks the name, so Leave is called afterwards to fill it
            ' again.
            If StrT.Datos.Terceros.DimeExplotacion(TExplotacionNacimiento.Text, "", cod, "", True) Then TCodTerceroNacimiento.Text = cod : TCodTerceroNacimiento_Leave(Nothing, Nothing)
        End Sub

        Private Sub TUltimaExplotacion_Leave(sender As Object, e As EventArgs) Handles TUltimaExplotacion.Leave
            Dim cod As String = ""
            If StrT.Datos.Terceros.DimeExplotacion(TUltimaExplotacion.Text, "", cod, "", True) Then TCodTerceroUltimaExpl.Text = cod : TCodTerceroUltimaExpl_Leave(Nothing, Nothing)
        End Sub

        ''' <summary>Ganadero nacimiento / Ganadero crianza (underlined): the farmer's card.</summary>
        Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click, Label20.Click, LCodTerceroUltimaExpl.Click
            ' Label20 opens the birth farmer; Label22 and the last-farm name label open the last
            ' farm's farmer.
            Dim cod As String = If(sender Is Label20, TCodTerceroNacimiento.Text, TCodTerceroUltimaExpl.Text)
            ' Both names are refreshed after an edit, since either farmer's name may have changed.
            If cod <> "" AndAlso StrT.Datos.Terceros.PantallaEditar(cod) Then TCodTerceroNacimiento_Leave(Nothing, Nothing) : TCodTerceroUltimaExpl_Leave(Nothing, Nothing)
        End Sub

        Private Sub TSB_IncCopiar_Click(sender As Object, e As EventArgs) Handles TSB_IncCopiar.Click
            SW.Form.Control.LV.Copiar(LvInc, True, False)
        End Sub

    End Class

End Namespace
