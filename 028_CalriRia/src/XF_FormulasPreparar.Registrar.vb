' Weighing and registration handlers for a preparation form with a raw material (MP) tab and a
' finished product (PT) tab. Gross weight is read from the current scale, or typed in when the
' scale returns 0. Each tara or gross edit recomputes the net label through Peso_ColocaNeto, and
' registration reads that net label back. An MP registration takes its ID, initial net and units
' either from the typed ID (tab page 0) or from the current FIFO grid row (page 1). RegistrarMP
' compares the weighed net with the ID's initial net, splits the ID when less was weighed, and
' then enters the resulting ID into transformation.
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DorraLor
Imports StrExtensiones.Extensiones
Imports StrLib

Partial Friend Class XF_FormulasPreparar
    Inherits DevExpress.XtraEditors.XtraForm

    '--------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------
    ' TAB GENERACION PRODUCTO
    Private Sub TIdMP_EditValueChanged(sender As Object, e As EventArgs) Handles TIdMP.EditValueChanged
        ' Any edit of the ID clears the article and initial weight/unit labels, so the
        ' empty-article check in BRegistrarMP_Click blocks registration on tab 0 until the ID is
        ' processed again.
        Try
            LArticuloMP.Text = ""
            LNombreArticuloMP.Text = ""
            LInfoMP.Text = ""
            LPesoNetoIniMP.Text = ""
            LUdIniMP.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TIdMP_KeyDown(sender As Object, e As Windows.Forms.KeyEventArgs) Handles TIdMP.KeyDown
        Try
            ' Only the Return key triggers processing; other keys just edit the text.
            If e.KeyCode = Keys.Return Then ProcesarIdMp()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Function ProcesarIdMp() As Boolean
        Try
            ' The labels are cleared before validation, so a blank or unknown ID leaves them empty
            ' and the function returns False.
            LArticuloMP.Text = ""
            LNombreArticuloMP.Text = ""
            LInfoMP.Text = ""

            Dim id As String = TIdMP.Text.Trim
            If id = "" Then Return False

            '------------------------------------------------------------------------------------------------------
            '----- ID DEL PADRE -----------------------------------------------------------------------------------
            If _core.Empresa.ProduccionElementos.Existe(id, "", "", "", False, True) Then
                MsgBox("Falta. Desarrollo")
                Return True
            End If

            Return False

        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function


    Private Sub BRegistrarMP_Click(sender As Object, e As EventArgs) Handles BRegistrarMP.Click
        Try
            ' The selected tab page decides where the ID and its initial net and units come from:
            ' page 0 uses the typed ID and labels, and page 1 uses the FIFO grid's current row.
            Dim Tab As Integer = XtraTabMP.SelectedTabPageIndex
            Select Case Tab
                Case 0 '-----------------------------------------------------------------------------
                    Dim id = TIdMP.Text
                    ' An empty article label means the ID was not processed after its last edit,
                    ' so registration stops here.
                    If LArticuloMP.Text = "" Then SW.Util.DarMensaje("Artículo incorrecto") : Exit Sub

                    ' The initial units and net are parsed from label text. They are the limits
                    ' RegistrarMP compares the weighed net against.
                    Dim udsIni As Double = LUdIniMP.Text.A_Double
                    Dim NetoIni As Double = LPesoNetoIniMP.Text.A_Double
                    If RegistrarMP(id, NetoIni, udsIni) Then
                        TIdMP.Text = ""
                        RellenaMP()
                    End If


                Case 1 '-----------------------------------------------------------------------------
                    ' Page 1 reads the Id, Neto and Unidades columns of the current FIFO row,
                    ' converting the object values to Double.
                    Dim drActual As DataRow = _strGridFifo.FilaActual
                    If drActual Is Nothing Then SW.Util.DarMensaje("No hay fila actual") : Exit Sub

                    Dim idFifo = drActual("Id").ToString
                    Dim NetoIniFifo As Double = A_Double_O(drActual("Neto"))
                    Dim udsIniFifo As Double = A_Double_O(drActual("Unidades"))
                    If RegistrarMP(idFifo, NetoIniFifo, udsIniFifo) Then
                        ' Both lists are refilled after success because the registered ID may have
                        ' been split or consumed.
                        RellenaMP()
                        RellenarFIFO()
                    End If
            End Select
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Function RegistrarMP(id As String, netoIni As Double, udsIni As Double) As Boolean
        Try
            ' When the gross is missing or not positive, the scale or a manual prompt is tried
            ' once. A second non-positive value aborts.
            Dim BrutoMP As Double = TBrutoMP.Text.A_Double
            If BrutoMP <= 0 Then
                Peso_RecuperarBruto(TBrutoMP)
                BrutoMP = TBrutoMP.Text.A_Double
                If BrutoMP <= 0 Then SW.Util.DarMensaje("Peso BRUTO incorrecto") : Return False
            End If

            ' The net is taken from the label kept current by Peso_ColocaNeto, not recomputed
            ' here.
            Dim PNeto As Decimal = LNetoMP.Text.A_Decimal
            If PNeto <= 0 Then
                SW.Util.DarMensaje("Peso NETO incorrecto")
                Return False
            End If

            ' One timestamp is captured so both date arguments of EntradaEnTransformacion carry
            ' the same instant.
            Dim Ahora As DateTime = Now
            ' There are three cases. An equal net registers the whole ID as is. A larger net shows
            ' the maximum, moves focus to TCantidadPreparar and blanks id, so nothing is
            ' registered. A smaller net splits the ID.
            If PNeto = netoIni Then

            ElseIf PNeto > netoIni Then
                MsgBox("La cantidad máxima disponible para este ID es: " & netoIni.ToString & " kg")
                TCantidadPreparar.Focus()
                TCantidadPreparar.SelectAll()
                id = ""
            Else
                If netoIni <> 0 Then
                    ' Units are prorated by weight. For example, udsIni 10, netoIni 25 and PNeto
                    ' 7.5 give 10 * 7.5 / 25 = 3. A fractional result such as 3.2 is rounded on
                    ' the Integer conversion.
                    Dim uds As Integer = udsIni * PNeto / netoIni
                    ' The weighed part, with its share of the units, is split off the ID, and the
                    ' new piece is what is registered; the rest stays in stock under the ID.
                    Dim logi As __Logistica = __Logistica.__NuevaLogistica(_core, id)
                    logi.NumBultos = uds
                    ' The piece's gross is its weighed net plus the tara taken from the logistics
                    ' object, so net minus tara matches what was weighed.
                    logi.PesoBrutoVisor = PNeto + logi.Tara
                    ' Dividir returns the ID of the split-off piece, and from here on that ID is
                    ' the one registered.
                    id = _core.Empresa.ProduccionElementos.Dividir(id, logi)
                End If
            End If

            ' An empty id here means the over-quantity branch was taken, and the function falls
            ' through to return False.
            If id <> "" Then
                Dim Lote As String = LLote.Text
                ' The lot text is passed both as a Long conversion and twice as a string.
                Dim lLot As Long = Lote.A_Long
                Dim StrErr As String = ""
                If _core.Empresa.ProduccionElementos.EntradaEnTransformacion(id, Ahora, lLot, Lote, Lote, "", LSerie.Text, "", "", Ahora, LCodigoPreparado.Text, "", 0, "", False, "", 0, 0, "", StrErr, "") Then
                    _core.Utilidades.W_Ok("OK", 0)
                    ' With accumulation on, the current gross becomes the next tara, so the next
                    ' weighing on the same container nets only the added material. Setting TTaraMP
                    ' also fires its handler, which syncs CoTara and recomputes the net.
                    If ChAcumularPesosMP.Checked Then TTaraMP.Text = TBrutoMP.Text
                    TBrutoMP.Text = ""
                    Return True
                Else
                    _core.Utilidades.W_Ko("Error registrando", 0)
                    Return False
                End If
            End If

            Return False
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Exceptions are swallowed here so a failure while emptying the MP list or saving the position
    ''' never blocks closing.
    ''' </summary>
    Private Sub XF_FormulasPreparar_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            If _strGridMP IsNot Nothing Then
                _strGridMP.VaciarLista()
            End If
            ' The window position is stored under the "_FormulaPr" key.
            SW.Form.Posicion.Guardar(Me, "_FormulaPr")
        Catch ex As Exception
        End Try
    End Sub


    '--------------------------------------------------------------------------------------------------------------------
    ' TAB GENERAR PRODUCTO TERMINADO
    Private Sub BGenerarPT_Click(sender As Object, e As EventArgs) Handles BGenerarPT.Click
        GrabarPT()
    End Sub
    Private Function GrabarPT() As Boolean
        Try
            ' The gross is validated the same way as in RegistrarMP, with one scale or manual
            ' retry before giving up.
            Dim BrutoPT As Double = TBrutoPT.Text.A_Double
            If BrutoPT <= 0 Then
                Peso_RecuperarBruto(TBrutoPT)
                BrutoPT = TBrutoPT.Text.A_Double
                If BrutoPT <= 0 Then SW.Util.DarMensaje("Peso BRUTO incorrecto") : Return False
            End If
            Dim tara As Decimal = TTaraPT.Text.A_Decimal
            ' The net comes from LNetoPT, which Peso_ColocaNeto fills from the PT tara and gross
            ' boxes.
            Dim PNeto As Decimal = LNetoPT.Text.A_Decimal
            If PNeto <= 0 Then
                SW.Util.DarMensaje("Peso incorrecto")
                Return False
            End If

            Dim CodArticuloPT As String = CoArticuloPT.Text
            ' The combo text is passed through SL.Datos.VCad before the empty check, so a value
            ' that becomes empty is rejected.
            CodArticuloPT = SL.Datos.VCad(CodArticuloPT)
            If CodArticuloPT = "" Then
                SW.Util.DarMensaje("Artículo incorrecto")
                Return False
            End If

            Dim Ahora As DateTime = Now
            Dim Lote As String = LLote.Text
            ' The finished product location comes from the "UbicacionPT" configuration parameter.
            Dim Ubicacion As String = _core.ParametroConfiguracion("UbicacionPT")

            MsgBox("Falta des.")

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub GridView1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        ' RellenarFIFO is called from this selection change, from the MP tab page change and from
        ' the spice-store checkbox, so the FIFO list follows all three.
        RellenarFIFO()
    End Sub

    Private Function SeleccionarPT() As Boolean
        Try
            Dim dr As DataRow = _strGridPT.FilaActual
            ' With no current PT row, both the article combo and the PT gross are cleared.
            If dr Is Nothing Then CoArticuloPT.Text = "" : TBrutoPT.Text = "" : Return False

            ' The combo shows "Code - Name" built from the row's CodArticulo and Nombre columns.
            CoArticuloPT.Text = dr("CodArticulo").ToString & " - " & dr("Nombre").ToString

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub GridView2_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles GridView2.SelectionChanged
        SeleccionarPT()
    End Sub

    Private Sub LLote_Click(sender As Object, e As EventArgs) Handles LLote.Click
        Try
            Dim Txt As String = LLote.Text
            ' The prompt is preloaded with the current lot, and the label changes only when the
            ' input is confirmed. RegistrarMP reads this label.
            If SW.Util.StrInputBox("Lote:", Txt) Then
                LLote.Text = Txt
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub LSerie_Click(sender As Object, e As EventArgs) Handles LSerie.Click
        Try
            Dim Txt As String = ""
            If Txt <> "" Then LSerie.Text = Txt
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub XtraTabMP_SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs) Handles XtraTabMP.SelectedPageChanged
        RellenarFIFO()
    End Sub

    Private Sub LCodigoPreparado_Click(sender As Object, e As EventArgs) Handles LCodigoPreparado.Click
        Try
            Dim Txt As String = LCodigoPreparado.Text
            ' Confirmed empty input is ignored, so the preparation code passed to
            ' EntradaEnTransformacion never becomes blank this way.
            If SW.Util.StrInputBox("Código de preparado", Txt, False) Then
                If Txt <> "" Then
                    LCodigoPreparado.Text = Txt
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Function CargarEtiquetas() As Boolean
        Try
            Dim Tipo As __Core.__Utilidades.__Etiquetado.TiposEtiqueta = __Core.__Utilidades.__Etiquetado.TiposEtiqueta.Producto
            ' The printer number comes from "EtiquetadoraFormulas", falling back to
            ' "EtiquetadoraPT" when that converts to 0.
            Dim Imp As Integer = _core.ParametroConfiguracion("EtiquetadoraFormulas").A_Integer
            If Imp = 0 Then Imp = _core.ParametroConfiguracion("EtiquetadoraPT").A_Integer
            Dim OImp As String = _core.ParametroConfiguracion("EtiFormulas")
            Return StrEtiquetado1.Iniciar(_core, Tipo, OImp, Imp)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub ChAlmacenEspecias_CheckedChanged(sender As Object, e As EventArgs) Handles ChAlmacenEspecias.CheckedChanged
        RellenarFIFO()
    End Sub

    Private Sub ChAlmacenEspecias_VisibleChanged(sender As Object, e As EventArgs) Handles ChAlmacenEspecias.VisibleChanged
        ' The location label mirrors the checkbox's visibility.
        LCodUbicacionEspecias.Visible = ChAlmacenEspecias.Visible
    End Sub

    Private Sub TTaraMP_EditValueChanged(sender As Object, e As EventArgs) Handles TTaraMP.EditValueChanged
        Try
            ' Both tara boxes feed the shared CoTara. The comparison is numeric, so text that
            ' differs only in formatting does not rewrite it.
            If CoTara.Text.A_Decimal <> TTaraMP.Text.A_Decimal Then CoTara.Text = TTaraMP.Text
            Peso_ColocaNeto(TTaraMP, TBrutoMP, LNetoMP)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TTaraPT_EditValueChanged(sender As Object, e As EventArgs) Handles TTaraPT.EditValueChanged
        Try
            If CoTara.Text.A_Decimal <> TTaraPT.Text.A_Decimal Then CoTara.Text = TTaraPT.Text
            Peso_ColocaNeto(TTaraPT, TBrutoPT, LNetoPT)
        Catch ex As Exception
        End Try
    End Sub

    Private Function Peso_ColocaNeto(TTara As Control, TBruto As Control, LNeto As Control) As Boolean
        Try
            ' The net is gross minus tara. For example, gross 12.5 and tara 0.5 show 12 in
            ' _core.FormatoPeso. Gross 0.3 with tara 0.5 gives a negative net, which is shown as
            ' the "_ _ _" placeholder.
            Dim Tara As Double = TTara.Text.A_Double
            Dim Bruto As Double = TBruto.Text.A_Double
            Dim Neto = Bruto - Tara
            If Neto >= 0 Then
                LNeto.Text = Format(Neto, _core.FormatoPeso)
            Else
                LNeto.Text = "_ _ _"
            End If
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BBrutoMP_Click(sender As Object, e As EventArgs) Handles BBrutoMP.Click
        Peso_RecuperarBruto(TBrutoMP)
    End Sub

    Private Sub BBrutoPT_Click(sender As Object, e As EventArgs) Handles BBrutoPT.Click
        Peso_RecuperarBruto(TBrutoPT)
    End Sub

    Private Function Peso_RecuperarBruto(TBruto As DevExpress.XtraEditors.TextEdit) As Boolean
        Try
            ' A nonzero result from LeerPeso means the scale wrote its reading into TPesoBruto,
            ' and that reading is copied into the target box. Otherwise the user is asked for the
            ' weight, and cancelling returns False without changing anything.
            If _core.Utilidades.Basculas.BasculaActual.LeerPeso(TPesoBruto, LPesoRecibido) <> 0 Then
                TBruto.Text = TPesoBruto.Text
            Else
                Dim Txt As String = ""
                If SW.Util.StrInputBox("Peso BRUTO", Txt) Then
                    TPesoBruto.Text = Txt
                    TBruto.Text = Txt
                Else
                    Return False
                End If
            End If
            ' Focus and selection go to the gross box so a typed value replaces it directly.
            TBruto.Focus()
            TBruto.SelectAll()

            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BTaraCeroMP_Click(sender As Object, e As EventArgs) Handles BTaraCeroMP.Click
        Try
            ' Setting the text fires TTaraMP_EditValueChanged, which syncs CoTara and recomputes
            ' the MP net.
            TTaraMP.Text = "0"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BTaraCeroPT_Click(sender As Object, e As EventArgs) Handles BTaraCeroPT.Click
        Try
            TTaraPT.Text = "0"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TBrutoMP_EditValueChanged(sender As Object, e As EventArgs) Handles TBrutoMP.EditValueChanged
        Peso_ColocaNeto(TTaraMP, TBrutoMP, LNetoMP)
    End Sub

    Private Sub TBrutoPT_EditValueChanged(sender As Object, e As EventArgs) Handles TBrutoPT.EditValueChanged
        Peso_ColocaNeto(TTaraPT, TBrutoPT, LNetoPT)
    End Sub

    Private Sub BTaraMP_Click(sender As Object, e As EventArgs) Handles BTaraMP.Click
        Peso_RecuperarTara(TTaraMP, TBrutoMP)
    End Sub

    Private Sub BTaraPT_Click(sender As Object, e As EventArgs) Handles BTaraPT.Click
        Peso_RecuperarTara(TTaraPT, TBrutoPT)
    End Sub

    Private Function Peso_RecuperarTara(TTara As DevExpress.XtraEditors.TextEdit, TBruto As DevExpress.XtraEditors.TextEdit) As Boolean
        Try
            ' The tara is read the same way as the gross, but focus then moves to the gross box,
            ' which is the next value to weigh.
            If _core.Utilidades.Basculas.BasculaActual.LeerPeso(TPesoBruto, LPesoRecibido) <> 0 Then
                TTara.Text = TPesoBruto.Text
            Else
                Dim Txt As String = ""
                If SW.Util.StrInputBox("TARA", Txt) Then
                    TTara.Text = Txt
                Else
                    Return False
                End If
            End If
            TBruto.Focus()
            TBruto.SelectAll()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function

    Private Sub BCerrarRepetir_Click(sender As Object, e As EventArgs) Handles BCerrarRepetir.Click
        Cerrar(True)
    End Sub
End Class
