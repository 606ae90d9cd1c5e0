' Moves albaranes between the LDISP and LALB list boxes and keeps the form's filters, pickers and
' list refresh in step. The arrow buttons call PulsarFlecha, which validates each selected albarán
' on the way into LALB, may update its header in the database, and then calls PonImporteFra to
' recompute the total. The rectificativa selector swaps the series text and reloads through
' RellenaLista. Showing tab 2 or using the rebuild button goes through RehacerLista, which only
' reloads while LALB holds no more than its first two entries.
Imports SW.Util
Imports WsSincroDatos
Imports System.Windows.Forms
Imports DorraLor
Imports CalriRia
Imports StrExtensiones
Imports NorsaNia
Imports StrControles
Imports DrameZa

Namespace StrTrazabilidad
Partial Friend Class FAlbVAgruparEnFra
    Inherits System.Windows.Forms.Form

    Public WithEvents TCampo As System.Windows.Forms.TextBox
    Public WithEvents ChComprobarCampo As System.Windows.Forms.CheckBox
    Public WithEvents ChComprobarPreciosCero As System.Windows.Forms.CheckBox
    Public WithEvents ChOmitirEnvases As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Indice 0 moves selected rows from LDISP to LALB with validation, and Indice 1 moves them
    ''' back without any checks. A row that fails a check stays where it is, and the rest of the
    ''' selection is still processed.
    ''' </summary>
    Private Function PulsarFlecha(Indice As Integer) As Boolean
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim LbD As ListBox = Nothing
            Dim LbA As ListBox = Nothing
            Select Case Indice
                Case 0
                    LbD = LDISP
                    LbA = LALB
                Case 1
                    LbA = LDISP
                    LbD = LALB
            End Select
            ' Pos is fixed before the loop, and the loop walks downward, so every moved row goes
            ' into the same slot and keeps its order: moving rows 5 then 3 leaves 3 ahead of 5 in
            ' the target list.
            Dim Pos As Integer = LbA.Items.Count
            ' Walking from the end lets RemoveAt run without shifting rows still to be visited,
            ' and stopping at index 2 keeps the first two entries of each list in place.
            For I As Integer = LbD.Items.Count - 1 To 2 Step -1
                Dim Pasa As Boolean
                If LbD.GetSelected(I) Then
                    Pasa = True
                    If Indice = 0 Then
                        ' The code is taken from the last 20 characters of the row text and
                        ' trimmed, so every row must be at least 20 characters long.
                        Dim CodigoAlbaran As String = LDISP.Items(I).ToString
                        CodigoAlbaran = CodigoAlbaran.Substring(CodigoAlbaran.Length - 20).Trim
                        If ChComprobarPreciosCero.Checked Then
                            ' When prices fail the check, the user is warned and the albarán stays
                            ' in LDISP.
                            Pasa = _ST.Core.Empresa.Docs.AlbV.ComprobarPrecios(CodigoAlbaran, False)
                            If Not Pasa Then MsgBox("Compruebe precios del albarán")
                        End If
                        If ChOmitirEnvases.Checked Then
                            ' The albarán is held back only if the user answers Yes, whether or
                            ' not the update succeeds; answering No lets it continue through the
                            ' remaining checks.
                            If StrT.Doc.AlbV.SoloTieneEnvases(CodigoAlbaran) Then
                                Dim R As MsgBoxResult = MsgBox("El albarán " & CodigoAlbaran & " no tiene líneas facturables. " &
                                                               "¿Desea marcarlo como NO FACTURABLE para evitar generar facturas vacías?", MsgBoxStyle.YesNo)
                                If R = MsgBoxResult.Yes Then
                                    If StrT.Doc.AlbV.Actualizar(CodigoAlbaran, {"NoFacturable"}, New Object() {1}) Then
                                        SW.Util.DarMensaje("OK: No facturable")
                                    End If
                                    Pasa = False
                                End If
                            End If
                        End If
                        ' The field and cost-centre checks only run for albaranes that passed the
                        ' price and containers checks.
                        If Pasa Then
                            If ChComprobarCampo.Checked Then
                                ' TCampo names a header field that must have a value; the row text
                                ' is passed along with the code.
                                If Not StrT.Doc.AlbV.ComprobarCampoTieneValores(CodigoAlbaran, TCampo.Text, True, LbD.Items(I).ToString) Then Pasa = False
                            End If
                            '---
                            If _ST.Core.ParametroConfiguracion("CentroCosteObligat").A_Integer <> 0 OrElse
                                _ST.Core.ParametroConfiguracion("CentroCosteObligatV").A_Integer <> 0 Then
                                ' Either configuration flag being non-zero makes a cost centre
                                ' mandatory, and the albarán's header is read first.
                                Dim CCoste As String = _Sesion.Db.DimeValorCampo("SELECT CENTRO_COSTE FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab &
                                                                                 " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodigoAlbaran))
                                ' With an empty header value, the code looks for a fallback: first
                                ' the tercero's own CENTRO_COSTE, then the default for its tercero
                                ' type.
                                If CCoste = "" Then
                                    Dim CodT As String = ""
                                    Dim CodA As String = ""
                                    Dim Tercero As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodigoAlbaran, CodT, CodA, "", "")
                                    Dim DatosC = _ST.Core.Empresa.Centros.DimeDatosTerceroC(CodT, Tercero, CodA, "", "", "CENTRO_COSTE")
                                    If DatosC IsNot Nothing Then CCoste = DatosC(0).ToString
                                    If CCoste = "" Then CCoste = _ST.Core.Empresa.TiposTercero.DimeCentroCoste(CodT)
                                    If CCoste = "" Then
                                        ' With no fallback found, the row can only pass if
                                        ' ComprobarCampoTieneValores accepts the CENTRO_COSTE
                                        ' field.
                                        If Not StrT.Doc.AlbV.ComprobarCampoTieneValores(CodigoAlbaran, "CENTRO_COSTE", True, LbD.Items(I).ToString) Then Pasa = False
                                    Else
                                        ' The fallback is written to the header so that the
                                        ' albarán carries a cost centre from this point on.
                                        _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET CENTRO_COSTE=" & _Sesion.Db.SQL.PonComillas(CCoste) &
                                                               " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodigoAlbaran), False)
                                    End If
                                End If
                            End If
                            '---
                        End If
                    End If
                    If Pasa Then
                        LbA.Items.Insert(Pos, LbD.Items(I))
                        LbD.Items.RemoveAt(I)
                    End If
                End If
            Next
            ' The total is recomputed after the loop even when no row moved.
            PonImporteFra()
        Catch ex As Exception
            MostrarError(ex, "")
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Function

    Private Sub CoRectificativas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoRectificativas.SelectedIndexChanged
        ' Static keeps the series typed before switching to rectificativas, so that leaving index
        ' 1 can restore it.
        Static SerieRect As String
        Try
            If CoRectificativas.SelectedIndex = 1 Then
                ' Index 1 saves the current series and applies the configured rectificativa series
                ' when one is set; any other index puts the saved series back.
                SerieRect = TSerie.Text
                Dim Aux As String = _ST.Core.ParametroConfiguracion("FraVSerieRectificat")
                If Aux <> "" Then TSerie.Text = Aux
            Else
                If SerieRect <> "" Then TSerie.Text = SerieRect
            End If
            RellenaLista()
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BTipoFact_Click(sender As Object, e As EventArgs) Handles BTipoFact.Click
        StrT.Datos.TiposFacturacion.Seleccionar(TTipoFact, True)
    End Sub
    Private Sub BTercero_Click(sender As Object, e As EventArgs) Handles BCliente.Click
        _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TCliente, True, True, "COD_TERCERO,NOMBRE,OTRO_NOMBRE,TELEFONO1,NIF,DIRECCION,POBLACION", "", "A", Nothing)
    End Sub
    Private Sub BDivisa_Click(sender As Object, e As EventArgs) Handles BDivisa.Click
        _ST.Core.Sistema.Monedas.WinPantallaSeleccionar(TDivisa, "{Codigo},{Nombre}", "", False, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub
    Private Sub BAgente_Click(sender As Object, e As EventArgs) Handles BAgente.Click
        _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente, True)
    End Sub

    Private Sub BFlecha_0_Click(sender As Object, e As EventArgs) Handles BFlecha_0.Click
        PulsarFlecha(0)
    End Sub

    Private Sub BFlecha_1_Click(sender As Object, e As EventArgs) Handles BFlecha_1.Click
        PulsarFlecha(1)
    End Sub

    Private Sub OCliente_3_CheckedChanged(sender As Object, e As EventArgs) Handles OCliente_3.CheckedChanged
        Try
            ' CheckedChanged fires on unchecking as well, so nothing is applied when the option is
            ' cleared.
            If Not OCliente_3.Checked Then Exit Sub
            ' Choosing this option shows the centre text box, which also shows LCentro through
            ' TCentro_VisibleChanged, and switches ordering to OOrden_4.
            ChCentroDado.Visible = False
            TCentro.Visible = True
            OOrden_4.Checked = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TCentro_VisibleChanged(sender As Object, e As EventArgs) Handles TCentro.VisibleChanged
        ' Every change to TCentro's visibility made by the option handlers also updates its label
        ' here.
        LCentro.Visible = TCentro.Visible
    End Sub
    Private Sub TSB_RehacerLista_Click(sender As Object, e As EventArgs) Handles TSB_RehacerLista.Click
        RehacerLista()
    End Sub
    Private Function RehacerLista() As Boolean
        Try
            ' While _Iniciando is set, the list is not rebuilt, so events raised during setup do
            ' nothing here.
            If _Iniciando Then Exit Function
            ' More than two entries means albaranes are still waiting in LALB, and reloading would
            ' leave them out of step with LDISP.
            If LALB.Items.Count > 2 Then
                MsgBox("Quedan albaranes en la lista de abajo. Súbalos para rehacer la lista")
            Else
                RellenaLista()
                ' When another tab is active, selecting tab 2 raises TabC_SelectedIndexChanged,
                ' which calls RehacerLista again.
                TabC.SelectedIndex = 2
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Close()
    End Sub

    ''' <summary>
    ''' Unlike OCliente_3, this handler has no Checked test, so it also runs when the option is
    ''' cleared, hiding the centre controls and selecting OOrden_1.
    ''' </summary>
    Private Sub OClienteFicha_CheckedChanged(sender As Object, e As EventArgs) Handles OClienteFicha.CheckedChanged
        Try
            ChCentroDado.Visible = False
            TCentro.Visible = False
            OOrden_1.Checked = True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TabC_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabC.SelectedIndexChanged
        Try
            Select Case TabC.SelectedIndex
                Case 2
                    RehacerLista()
            End Select
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FrMostrar_Enter(sender As Object, e As EventArgs) Handles FrMostrar.Enter

    End Sub
End Class
End Namespace
