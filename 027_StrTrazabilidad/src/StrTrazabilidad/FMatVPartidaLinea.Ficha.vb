' Loads and edits one line of a batch, identified by z_Partida and z_Linea, against the
' MV_PartidasLin table. On load, the form configures up to ten optional checkboxes from
' configuration, fills its combos and clears its info labels. It closes at once if no batch is
' set. When z_Linea is not positive, it allocates a new line number and marks the line as new.
' Otherwise RellenaLinea reads the stored row into the controls. F3 and the Grabar toolbar button
' both end in PulsarGrabar, so there is a single save path.
Imports StrExtensiones
Imports StrTrazabilidad.StrT.Doc
Imports StrTrazabilidad.StrT.Doc.MatV

Namespace StrTrazabilidad
Partial Public Class FMatVPartidaLinea
    Inherits System.Windows.Forms.Form

    Public WithEvents LvInc As ListView

    ''' <summary>
    ''' F3 is a save shortcut equivalent to the toolbar button, and any exception it raises is
    ''' swallowed silently. In WinForms, a form-level KeyDown only sees keys pressed inside child
    ''' controls when KeyPreview is enabled.
    ''' </summary>
    Private Sub FMatVPartidaLinea_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F3
                    PulsarGrabar()
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Finds the checkbox by name inside GrDocumentos, so index 3 looks up "Ch3". If the found
    ''' control cannot be converted to CheckBox, the error is shown and Nothing is returned.
    ''' </summary>
    Private Function Check(ByVal Indice As Integer) As CheckBox
        Try
            Return GrDocumentos.Controls("Ch" & Indice.ToString)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return Nothing
        End Try
    End Function
    Private Sub FMatVPartidaLinea_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            LUsuarioIntervencion.Text = "" : LUsuarioLiberacion.Text = ""
            ' Each of the ten checkboxes takes its caption from configuration key "MatVCheck1" to
            ' "MatVCheck10". An empty value hides that box, so only configured boxes appear.
            For i = 1 To 10
                With Check(i)
                    Dim NombreCheck As String = _ST.Core.ParametroConfiguracion("MatVCheck" & i.ToString)
                    If NombreCheck <> "" Then
                        .Visible = True
                        .Text = NombreCheck
                    Else
                        .Visible = False
                    End If
                End With
            Next
            ' The age classification combo is filled with the fixed value "VACUNO" and whatever
            ' TPaisOri holds at this moment, before any line data is loaded.
            StrT.Doc.MatV.Clasificacion.Edad.RellenarCombo(CoClasifEdad, "VACUNO", TPaisOri.Text)
            ' --------------------------------------------------------------------
            ' COGER LISTA DE RITOS DE LA EMPRESA
            ' --------------------------------------------------------------------
            _Sesion.MatanzaRitos.WinRellenaCombo(CoRito, True, "{OmitirAnulados}", "{CampoNombre}", False, True, "", True, "")
            StrT.Doc.MatV.EstadoVet.RellenaCombo(CoEstadoVet)

            LClasifEdadNombre.Text = "" : LFechaMatanza.Text = "" : LOrdenMatanza.Text = "" : LClasificacion.Text = ""
            LCodTerceroNacimiento.Text = "" : LCodTerceroUltimaExpl.Text = "" : LSexoNombre.Text = "" : LRazaNombre.Text = "" : LPaisOri.Text = ""
            LPaisCri.Text = ""
            StrT.Doc.MatV.Estado.RellenaCombo(CoEstado) : LMeses.Text = ""
            ' The items are "", "A" and "S/A", and index 1 preselects "A" as the default. For an
            ' existing line, RellenaLinea later positions the combo on the stored value.
            CoSeguro.Items.Add("") : CoSeguro.Items.Add("A") : CoSeguro.Items.Add("S/A") : CoSeguro.SelectedIndex = 1
            ' The combos are already filled when this check runs. With no positive batch number
            ' the form closes and the rest of the setup is skipped.
            If z_Partida <= 0 Then
                Close()
                Exit Sub
            End If

            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFechaNacimiento)
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TSexo)
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TRaza)
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TPaisOri)
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TPaisCri)
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCodArticulo)
            StrT.Datos.Articulos.menuContextual(TCodArticulo)
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCodTerceroNacimiento)
            Call SW.Form.__Eventos.ColocarEventosSeleccionarF12(TCodTerceroUltimaExpl)
            LPartida.Text = z_Partida.ToString
            ' A non-positive line number means a new line. The next number comes from the batch,
            ' the guide is copied from the batch's "Guia" field, and two configuration flags can
            ' pretick the keep-exploitation boxes. The incidence buttons stay disabled while the
            ' line is new.
            If z_Linea <= 0 Then
                z_Linea = _ST.Core.Empresa.MatV.Partidas.Lineas.DimeNumeroNuevaLinea(z_Partida)
                TGuia.Text = StrT.Doc.MatV.Partidas.DimeValorCampo(z_Partida, "Guia")
                If _ST.Core.ParametroConfiguracion("MatV_MantenerExplCri").A_Boolean Then ChMantenerUltimaExplotacion.Checked = True
                If _ST.Core.ParametroConfiguracion("MatV_MantenerExplOri").A_Boolean Then ChMantenerExplotacion.Checked = True
                _EsNueva = True
                TSB_IncBorrar.Enabled = False : TSB_IncNuevo.Enabled = False : TSB_IncEditar.Enabled = False
            Else
                _EsNueva = False
                RellenaLinea()
            End If
            ' This is shown after the branch, so a new line displays its freshly allocated number.
            LLinea.Text = z_Linea.ToString
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Try
            Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' An empty result from Seleccionar means nothing was chosen, and the current country is kept.
    ''' </summary>
    Private Sub BPaisOri_Click(sender As Object, e As EventArgs) Handles BPaisOri.Click
        Dim Pais As String = _ST.Core.Empresa.Paises.Seleccionar("PAIS_ORIGEN", False, True)
        If Pais <> "" Then
            TPaisOri.Text = Pais
            ColocaPaisOri()
        End If
    End Sub

    Private Sub BPaisCri_Click(sender As Object, e As EventArgs) Handles BPaisCri.Click
        Dim Pais As String = _ST.Core.Empresa.Paises.Seleccionar("PAIS_CRIANZA", False, True)
        If Pais <> "" Then
            TPaisCri.Text = Pais
            ColocaPaisCri()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the row for this batch and line exists; a missing row or any error
    ''' returns False. Mat is indexed by the SELECT column order (0 = Crotal through 62 =
    ''' UsuarioLiberacion), so adding or moving a column shifts every later index used below.
    ''' </summary>
    Private Function RellenaLinea() As Boolean
        Try
            Dim Mat = _Sesion.Db.DimeValorCampos("SELECT Crotal,FechaNacimiento,Sexo,Raza,CrotalMadre,PaisOri" &
            ",ExplotacionNacimiento,PaisCri,FechaCrea,UsuarioCrea,Observacion,Crotal2,CodArticulo" &
            ",Seguro,DocDib,DocHoja,DocDeclaracion,DocGuia,DocConduce,DocAutorizacion" &
            ",FechaMatanza,OrdenMatanza,Clasificacion,ClasifEdad,ClasifInterna,PesoNetoConOreo" &
            ",Estado,UltimaExplotacion,CodTerceroUltimaExpl,CodTerceroNacimiento" &
            ",MarcaPelo,NumeroPelo,EstadoVet,BajaAnteMortem" &
            ",Check1,Check2,Check3,Check4,Check5,Check6,Check7,Check8,Check9,Check10" &
            ",Rito" &
            ",Precinto1,Precinto2,Precinto3" &
            ",Guia" &
            ",ProgramaCalidad,ObsHigado" &
            ",Dec_Higado,Dec_Pulmon,Dec_Rinon,Dec_Corazon,Dec_Digestivo,Dec_Cabeza,Dec_Piel" &
            ",FechaIntervencion,MotivoIntervencion,FechaLiberacion" &
            ",UsuarioIntervencion,UsuarioLiberacion" &
            " FROM MV_PartidasLin" &
            " WHERE Id=" & z_Partida & " AND Linea=" & z_Linea)
            If Mat IsNot Nothing Then
                TCrotal.Text = Mat(0).ToString
                ' Each Coloca call right after setting a code refreshes the description that goes
                ' with it.
                TSexo.Text = Mat(2).ToString : ColocaSexo()
                TRaza.Text = Mat(3).ToString : ColocaRaza()
                TCrotalMadre.Text = Mat(4).ToString
                TPaisOri.Text = Mat(5).ToString : ColocaPaisOri()
                ' Non-date values such as NULL leave the field untouched rather than clearing it.
                If IsDate(Mat(1)) Then TFechaNacimiento.Text = Format(Mat(1), "Short Date")
                TExplotacionNacimiento.Text = Mat(6).ToString
                TPaisCri.Text = Mat(7).ToString : ColocaPaisCri()
                ' "G" formats as a short date plus a long time.
                If IsDate(Mat(8)) Then LFechaCreacion.Text = Format(Mat(8), "G")
                LCreadoPor.Text = Mat(9).ToString
                TObservacion.Text = Mat(10).ToString
                TCrotal2.Text = Mat(11).ToString
                TCodArticulo.Text = Mat(12).ToString : LArticulo.Text = _ST.Core.Empresa.Articulos.DimeNombre(TCodArticulo.Text)
                Dim Seg As String = Mat(13).ToString : SW.Form.Control.Combo.Situar(CoSeguro, Seg)
                ChDib.Checked = _Sesion.Db.A_Boolean(Mat(14))
                ChHojaSaneamiento.Checked = _Sesion.Db.A_Boolean(Mat(15))
                ChDeclaracion.Checked = _Sesion.Db.A_Boolean(Mat(16))
                ChGuia.Checked = _Sesion.Db.A_Boolean(Mat(17))
                ChConduce.Checked = _Sesion.Db.A_Boolean(Mat(18))
                ChAutorizacion.Checked = _Sesion.Db.A_Boolean(Mat(19))
                ' Slaughter date, order, classification and net weight are shown only when
                ' FechaMatanza holds a date. The classification joins Mat(22), Mat(23) and
                ' Mat(24), so values A, B and C display as "A  :::  B ::: C".
                If IsDate(Mat(20)) Then
                    LFechaMatanza.Text = Format(CDate(Mat(20)), "d")
                    LOrdenMatanza.Text = Mat(21).ToString
                    LClasificacion.Text = Mat(22).ToString & "  :::  " & Mat(23).ToString & " ::: " & Mat(24).ToString
                    LPesoNeto.Text = Format(_Sesion.Db.A_Double(Mat(25)), _ST.Core.FormatoPeso)
                End If
                SW.Form.Control.Combo.Situar(CoEstado, Mat(26).ToString)
                TUltimaExplotacion.Text = Mat(27).ToString
                TCodTerceroUltimaExpl.Text = Mat(28).ToString
                ' The Leave handler is called directly, with Nothing arguments, to resolve the
                ' party code as if the user had left the field. It runs only when a code is
                ' present.
                If TCodTerceroUltimaExpl.Text <> "" Then TCodTerceroUltimaExpl_Leave(Nothing, Nothing)
                TCodTerceroNacimiento.Text = Mat(29).ToString
                If TCodTerceroNacimiento.Text <> "" Then TCodTerceroNacimiento_Leave(Nothing, Nothing)
                TMarcaPelo.Text = Mat(30).ToString
                TNumeroPelo.Text = Mat(31).ToString
                ' Any exception while positioning the veterinary status combo is ignored, so the
                ' rest of the row still loads.
                Try : SW.Form.Control.Combo.Situar(CoEstadoVet, Mat(32).ToString)
                Catch ex As Exception : End Try
                ChBajaAnteMortem.Checked = _Sesion.Db.A_Boolean(Mat(33))
                ' Check1 to Check10 sit at indices 34 to 43, so i = 1 reads Mat(34) and i = 10
                ' reads Mat(43).
                For i = 1 To 10
                    Check(i).Checked = _Sesion.Db.A_Boolean(Mat(33 + i))
                Next

                SW.Form.Control.Combo.Situar(CoRito, Mat(44).ToString)
                TPrecinto1.Text = Mat(45).ToString
                TPrecinto2.Text = Mat(46).ToString
                TPrecinto3.Text = Mat(47).ToString

                ' This overwrites the control with the guide stored on the line; the batch's guide
                ' is copied only for new lines.
                TGuia.Text = Mat(48).ToString
                ChProgramaCalidad.Checked = _Sesion.Db.A_Boolean(Mat(49))

                TObsHigados.Text = Mat(50).ToString
                ChHigado.Checked = _Sesion.Db.A_Boolean(Mat(51))
                ChPulmon.Checked = _Sesion.Db.A_Boolean(Mat(52))
                ChRinon.Checked = _Sesion.Db.A_Boolean(Mat(53))
                ChCorazon.Checked = _Sesion.Db.A_Boolean(Mat(54))
                ChDigestivo.Checked = _Sesion.Db.A_Boolean(Mat(55))
                ChCabeza.Checked = _Sesion.Db.A_Boolean(Mat(56))
                ChPiel.Checked = _Sesion.Db.A_Boolean(Mat(57))

                ' Intervention and release dates show date and time, and only when the stored
                ' value is a valid date.
                If IsDate(Mat(58)) Then TFechaIntervencion.Text = Format(CDate(Mat(58)), "G")
                TMotivoIntervencion.Text = Mat(59).ToString
                If IsDate(Mat(60)) Then TFechaLiberacion.Text = Format(CDate(Mat(60)), "G")
                LUsuarioIntervencion.Text = Mat(61).ToString
                LUsuarioLiberacion.Text = Mat(62).ToString

                ' The incidence list is filled only for a line that was found. New lines never
                ' reach this call.
                Incidencias.RellenaLvInc(LvInc, z_Partida, z_Linea)
                Return True
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The toolbar button uses the same PulsarGrabar routine as the F3 key.
    ''' </summary>
    Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
        PulsarGrabar()
    End Sub
End Class
End Namespace
