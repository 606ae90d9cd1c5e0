' Fills the name labels beside the animal-line form's code boxes and saves the line in up to three
' steps. A new line is first created through GrabarNuevaLinea; then a built string update writes
' the identification fields, and a parameterized update writes the documents, checks, seals and
' decommission flags. A failed creation, or a first update that writes no row, stops it before the
' rest, and success ends with the form's DialogResult set to OK.
Namespace StrTrazabilidad

    ' What FMatVPartidaLinea calls: the names beside the codes it
    ' shows (countries, sex, breed, farms) and the saving of the animal's line.
    Partial Public Class FMatVPartidaLinea

        Private Sub ColocaPaisOri()
            LPaisOri.Text = _ST.Core.Empresa.Paises.DimeNombre(TPaisOri.Text)
        End Sub

        Private Sub ColocaPaisCri()
            LPaisCri.Text = _ST.Core.Empresa.Paises.DimeNombre(TPaisCri.Text)
        End Sub

        ''' <summary>
        ''' The sex code is matched case-insensitively, so "m" also shows Macho; any code other than
        ''' M or H blanks the name.
        ''' </summary>
        Private Sub ColocaSexo()
            Select Case TSexo.Text.ToUpper
                Case "M" : LSexoNombre.Text = "Macho"
                Case "H" : LSexoNombre.Text = "Hembra"
                Case Else : LSexoNombre.Text = ""
            End Select
        End Sub

        Private Sub ColocaRaza()
            LRazaNombre.Text = _ST.Core.Empresa.MatV.Razas.DimeNombre(TRaza.Text)
        End Sub

        Private Sub TCodTerceroUltimaExpl_Leave(sender As Object, e As EventArgs) Handles TCodTerceroUltimaExpl.Leave
            LCodTerceroUltimaExpl.Text = _ST.Core.Empresa.Terceros.DimeNombre(TCodTerceroUltimaExpl.Text)
        End Sub

        Private Sub TCodTerceroNacimiento_Leave(sender As Object, e As EventArgs) Handles TCodTerceroNacimiento.Leave
            LCodTerceroNacimiento.Text = _ST.Core.Empresa.Terceros.DimeNombre(TCodTerceroNacimiento.Text)
        End Sub

        ''' <summary>Saves the animal's data of the line (z_Partida, z_Linea); True when the row was written.</summary>
        Private Function PulsarGrabar() As Boolean
            Try
                ' A new line is first written as the program writes one (GrabarNuevaLinea), then saved below.
                If _EsNueva Then
                    ' Only the basic identification is passed here, with zeros and blanks for the
                    ' rest; if this fails nothing else is written and the line stays new.
                    If Not StrT.Doc.MatV.Partidas.GrabarNuevaLinea(z_Partida, z_Linea, TCrotal.Text, TCrotal2.Text, TCodArticulo.Text, TFechaNacimiento.Text, TSexo.Text, TRaza.Text, TCrotalMadre.Text, TPaisOri.Text, TExplotacionNacimiento.Text, TPaisCri.Text, 0, CoSeguro.Text, "", "", "", "", "", 0, 0, TObservacion.Text) Then Return False
                    ' Cleared so that a later save from the same form, such as a second scan in
                    ' the reading box, updates the row instead of creating it again.
                    _EsNueva = False
                End If
                Dim q = _Sesion.Db.SQL
                ' The birth date is written only when it parses as a date, so a blank box leaves
                ' the stored date unchanged; the row is addressed by z_Partida and z_Linea.
                Dim Sql As String = "UPDATE MV_PartidasLin SET Crotal=" & q.PonComillas(TCrotal.Text) &
                    ",Crotal2=" & q.PonComillas(TCrotal2.Text) & ",CrotalMadre=" & q.PonComillas(TCrotalMadre.Text) &
                    ",Sexo=" & q.PonComillas(TSexo.Text) & ",Raza=" & q.PonComillas(TRaza.Text) &
                    ",PaisOri=" & q.PonComillas(TPaisOri.Text) & ",PaisCri=" & q.PonComillas(TPaisCri.Text) &
                    ",ExplotacionNacimiento=" & q.PonComillas(TExplotacionNacimiento.Text) &
                    ",UltimaExplotacion=" & q.PonComillas(TUltimaExplotacion.Text) &
                    ",CodTerceroUltimaExpl=" & q.PonComillas(TCodTerceroUltimaExpl.Text) &
                    ",CodTerceroNacimiento=" & q.PonComillas(TCodTerceroNacimiento.Text) &
                    ",MarcaPelo=" & q.PonComillas(TMarcaPelo.Text) & ",NumeroPelo=" & q.PonComillas(TNumeroPelo.Text) &
                    ",CodArticulo=" & q.PonComillas(TCodArticulo.Text) & ",Observacion=" & q.PonComillas(TObservacion.Text) &
                    If(IsDate(TFechaNacimiento.Text), ",FechaNacimiento=" & q.A_Fecha(CDate(TFechaNacimiento.Text)), "") &
                    " WHERE Id=" & z_Partida & " AND Linea=" & z_Linea
                ' With zero rows updated, the second update and the OK result are both skipped.
                If _Sesion.Db.EjecutarSql(Sql, False) <= 0 Then MsgBox("Error grabando la línea") : Return False
                ' The insurance, documents, states, checks, rite, seals, guide, quality programme, liver notes and
                ' the viscera decommissioned (Decomisos e incidencias), as RellenaLinea reads them.
                Dim Cod = Function(c As ComboBox) SW.Form.Control.Combo.CodigoSeleccionado(c, "")
                ' A seal left blank is kept NULL, its column being a number.
                Dim Precinto = Function(t As TextBox) If(t.Text = "", Nothing, t.Text)
                ' The 36 placeholders {0} to {35} follow the array's order, with Id and Linea
                ' last, and combos are written as their selected code, or "" when none is chosen.
                ' This update's row count is not tested, so the OK below depends only on the first
                ' update.
                _Sesion.Db.EjecutarSqlParametros("UPDATE MV_PartidasLin SET Seguro={0},DocDib={1},DocHoja={2},DocDeclaracion={3},DocGuia={4},DocConduce={5},DocAutorizacion={6},Estado={7},EstadoVet={8},BajaAnteMortem={9}" &
                                                 ",Check1={10},Check2={11},Check3={12},Check4={13},Check5={14},Check6={15},Check7={16},Check8={17},Check9={18},Check10={19}" &
                                                 ",Rito={20},Precinto1={21},Precinto2={22},Precinto3={23},Guia={24},ProgramaCalidad={25},ObsHigado={26}" &
                                                 ",Dec_Higado={27},Dec_Pulmon={28},Dec_Rinon={29},Dec_Corazon={30},Dec_Digestivo={31},Dec_Cabeza={32},Dec_Piel={33} WHERE Id={34} AND Linea={35}",
                                                 {CoSeguro.Text, ChDib.Checked, ChHojaSaneamiento.Checked, ChDeclaracion.Checked, ChGuia.Checked, ChConduce.Checked, ChAutorizacion.Checked, Cod(CoEstado), Cod(CoEstadoVet), ChBajaAnteMortem.Checked,
                                                  Check(1).Checked, Check(2).Checked, Check(3).Checked, Check(4).Checked, Check(5).Checked, Check(6).Checked, Check(7).Checked, Check(8).Checked, Check(9).Checked, Check(10).Checked,
                                                  Cod(CoRito), Precinto(TPrecinto1), Precinto(TPrecinto2), Precinto(TPrecinto3), TGuia.Text, ChProgramaCalidad.Checked, TObsHigados.Text,
                                                  ChHigado.Checked, ChPulmon.Checked, ChRinon.Checked, ChCorazon.Checked, ChDigestivo.Checked, ChCabeza.Checked, ChPiel.Checked, z_Partida, z_Linea}, False)
                ' In WinForms, setting DialogResult on a form shown with ShowDialog closes it, so
                ' a successful save ends a modal edit.
                DialogResult = DialogResult.OK
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

    End Class

End Namespace
