' A comparison screen that fills the list view LV with figures for two date ranges: boxes 0 and 1
' hold the current period and boxes 2 and 3 the previous one. Load fills the filter combos with
' their defaults and locks agent fields that configuration fixes to the current user. F5 calls
' RellenaLV to reload the list. LCBorrarSueltos then prunes rows from the filled list using the
' CoBlanco filters and writes the per-period row counts. Print sends the visible rows and both
' date ranges to the report.
Imports CalriRia.__Core.__Empresa.__Terceros
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FAlbVComparativos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets the Handles clauses in this class bind to these controls' events.
    ''' </summary>
    Public WithEvents ODivisa_1 As System.Windows.Forms.RadioButton
    Public WithEvents ODivisa_0 As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents OFecha_0 As System.Windows.Forms.RadioButton
    Public WithEvents OFecha_1 As System.Windows.Forms.RadioButton
    Public WithEvents CoValidos As System.Windows.Forms.ComboBox
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents GrNuevos As System.Windows.Forms.GroupBox
    Public WithEvents RaNuevosTodos As System.Windows.Forms.RadioButton
    Public WithEvents RaNuevos As System.Windows.Forms.RadioButton
    Public WithEvents RaPerdidos As System.Windows.Forms.RadioButton
    Public WithEvents GrPeriodo As System.Windows.Forms.GroupBox
    Public WithEvents CoPeriodo As System.Windows.Forms.ComboBox
    Public WithEvents TEjercicio As System.Windows.Forms.TextBox
    Public WithEvents BHasta As System.Windows.Forms.Button
    Public WithEvents BDesde As System.Windows.Forms.Button
    Public WithEvents THasta As System.Windows.Forms.TextBox
    Public WithEvents TDesde As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents RaCampoImporte As System.Windows.Forms.RadioButton
    Public WithEvents RaCampoKg As System.Windows.Forms.RadioButton
    Public WithEvents CoMarcados As System.Windows.Forms.ComboBox
    Public WithEvents L_L_19 As System.Windows.Forms.Label
    Public WithEvents CoTipoMarca As System.Windows.Forms.ComboBox
    Public WithEvents GrAgente As System.Windows.Forms.GroupBox
    Public WithEvents RaAgente3 As System.Windows.Forms.RadioButton
    Public WithEvents RaAgente2 As System.Windows.Forms.RadioButton
    Public WithEvents RaAgente1 As System.Windows.Forms.RadioButton

    Private Sub TSB_Cerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Activated fires every time the form regains focus, so the _FormCargado flag limits
    ''' maximizing to the first activation and lets the user resize afterwards.
    ''' </summary>
    Private Sub FAlbVComparativos_Activated _
    (ByVal Sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If _FormCargado = False Then
                _FormCargado = True
                Me.WindowState = FormWindowState.Maximized
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' F5 reloads the list. Errors from the reload are swallowed here, so no message reaches the
    ''' user.
    ''' </summary>
    Private Sub FAlbVComparativos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                Case Keys.F5
                    RellenaLV()

            End Select
        Catch ex As Exception ' No hacemos nada
        End Try
    End Sub
    Private Sub FAlbVComparativos_Load _
        (ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' F12 selection is attached to all four date boxes, covering both ranges that are
            ' compared.
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_0)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_1)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_2)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFecha_3)

            ' Amounts start in euro format with the "_EUR" suffix.
            _FormatoM = Gl_FormatoEur
            _sDiv = "_EUR"

            CoValidos.Items.Add("Validos")
            CoValidos.Items.Add("Anulados")
            CoValidos.Items.Add("Finalizados")
            CoValidos.Items.Add("Todos")
            ' Index 0, "Validos", is the default status filter.
            CoValidos.SelectedIndex = 0

            CoMarcados.Items.Add("Sin marca")
            CoMarcados.Items.Add("Marcados")
            CoMarcados.Items.Add("Todos")
            CoMarcados.SelectedIndex = 2

            ' LCBorrarSueltos reads CoBlanco_0 and CoBlanco_1 by position: 0 keeps only rows with
            ' a value in that period's column, 1 keeps only rows without one, and 2 does not
            ' filter. Reordering these items changes the filter.
            CoBlanco_0.Items.Add("Con venta")
            CoBlanco_0.Items.Add("Sin venta")
            CoBlanco_0.Items.Add("Todos")
            CoBlanco_0.SelectedIndex = 2

            CoBlanco_1.Items.Add("Con venta")
            CoBlanco_1.Items.Add("Sin venta")
            CoBlanco_1.Items.Add("Todos")
            CoBlanco_1.SelectedIndex = 2

            CoPeriodo.Items.Add("Diario")
            CoPeriodo.Items.Add("Semanal")
            CoPeriodo.Items.Add("Quincenal")
            CoPeriodo.Items.Add("Mensual")
            CoPeriodo.Items.Add("Trimestral")
            CoPeriodo.Items.Add("Semestral")
            CoPeriodo.Items.Add("Anual")
            ' Index 3, "Mensual", is the default grouping.
            CoPeriodo.SelectedIndex = 3

            ' A non-empty fixed agent locks the agent box to that value and disables its picker.
            ' An empty result leaves the box free.
            Dim sAgente As String = StrT.Datos.AgenteFijo()
            If sAgente <> "" Then
                TAgente.Enabled = False
                TAgente.Text = sAgente
                BAgente.Enabled = False
            End If


            ' Each configuration flag locks its field, and disables its picker button, to the
            ' current user's name.
            If _ST.Core.ParametroConfiguracion("AlbVFijarAgente2").A_Boolean Then
                TAgente2.Enabled = False
                TAgente2.Text = _ST.Usuario
                BAgente2.Enabled = False
            End If
            If _ST.Core.ParametroConfiguracion("AlbVFijarAgente3").A_Boolean Then
                TAgente3.Enabled = False
                TAgente3.Text = _ST.Usuario
                BAgente3.Enabled = False
            End If
            If _ST.Core.ParametroConfiguracion("AlbVFijarComInterno").A_Boolean Then
                TComercialInterno.Enabled = False
                TComercialInterno.Text = _ST.Usuario
                BComercialInterno.Enabled = False
            End If


        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub BFecha_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_0.Click
        SW.Util.MostrarCalendario(TFecha_0)
    End Sub
    Private Sub BFecha_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_1.Click
        SW.Util.MostrarCalendario(TFecha_1)
    End Sub
    Private Sub BFecha_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_2.Click
        SW.Util.MostrarCalendario(TFecha_2)
    End Sub
    Private Sub BFecha_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BFecha_3.Click
        SW.Util.MostrarCalendario(TFecha_3)
    End Sub
    ''' <summary>
    ''' One handler serves all four date boxes, so the arrow keys step whichever date has focus.
    ''' </summary>
    Private Sub TFecha_0_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TFecha_0.KeyDown, TFecha_1.KeyDown, TFecha_2.KeyDown, TFecha_3.KeyDown
        SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode)
    End Sub
    Private Sub BAgente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgente.Click
        Call _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente, True)
    End Sub


    Private Sub BAgente2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgente2.Click
        Call _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente2, True)
    End Sub

    Private Sub BAgente3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAgente3.Click
        Call _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TAgente3, True)
    End Sub

    Private Sub BComercialInterno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BComercialInterno.Click
        Call _ST.Core.Empresa.Personal.WinPantallaSeleccionarAgente(TComercialInterno, True)
    End Sub
    Private Sub TSB_Imprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSB_Imprimir.Click
        Try
            Dim sTit As String = "COMPARATIVO ENTRE DOS PERIODOS"
            ' The subtitle labels boxes 0–1 as the current period and boxes 2–3 as the previous
            ' one, matching the on-screen ranges.
            Dim sSubTit As String = "PERIODO ACTUAL:  " & TFecha_0.Text & " a " & TFecha_1.Text
            sSubTit &= vbCrLf & "PERIODO Anterior:  " & TFecha_2.Text & " a " & TFecha_3.Text
            SW.Form.Control.LV.Imprimir(LV, sTit, sSubTit)

        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub

    Private Sub BTipoTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTipoTercero.Click

        Call _ST.Core.Empresa.TiposTercero.WinSeleccionarCodigo(TTipoTercero)

    End Sub

    Private Sub BTercero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BTercero.Click
        Call _ST.Core.Empresa.Terceros.WinPantallaSeleccionarTercero(TTercero)
    End Sub

    Private Sub BCentro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCentro.Click
        ' The centre picker is narrowed by the third party and type already entered. The final
        ' argument gives the columns to show.
        Call _ST.Core.Empresa.Centros.WinPantallaSeleccionarCentro _
        (TCentro, TTercero.Text, TTipoTercero.Text, tiposBasicos.Ninguno, , , _
         "C.COD_CENTRO,C.COD_TIPO,C.NOMBRE,C.DIRECCION,C.POBLACION")
    End Sub

    Private Sub TTercero_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTercero.Leave
        Try
            ' A centre is chosen only for a single third party, so empty text or text containing
            ' ';' disables the centre box. Clearing TCentro then stops a stale centre from staying
            ' in the filter.
            If TTercero.Text <> "" And InStr(TTercero.Text, ";") = 0 Then
                TCentro.Enabled = True
                BCentro.Enabled = True
            Else
                TCentro.Enabled = False
                BCentro.Enabled = False
                TCentro.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prunes the filled list and returns True on success. On an exception it shows the error and
    ''' returns the Boolean default, False. Column 3 holds the first period's value and column 7 the
    ''' second period's value. The totals count the surviving rows, not the amounts.
    ''' </summary>
    Private Function LCBorrarSueltos() As Boolean
        Try
            Dim ixI As Integer, t As Integer
            Dim iTFijas As Integer = 0
            Dim iTMez As Integer = 0
            Dim lBorr As Boolean
            'rellenar listview
            For ixI = LV.Items.Count - 1 To 0 Step -1
                lBorr = True
                Dim txt_0 As String = LV.Items(ixI).SubItems(3).Text
                Dim txt_1 As String = LV.Items(ixI).SubItems(7).Text
                ' A row with either period value is kept outright. Otherwise the scan from column
                ' 2 keeps it if any other column has text. Every item needs as many subitems as LV
                ' has columns, because the scan is bounded by Columns.Count.
                If txt_0 <> "" Or txt_1 <> "" Then
                    lBorr = False
                Else
                    For t = 2 To LV.Columns.Count - 1
                        If LV.Items(ixI).SubItems(t).Text <> "" Then
                            lBorr = False
                            Exit For
                        End If
                    Next
                End If
                If Not lBorr Then
                    ' Example: with CoBlanco_0 on "Con venta" (0) and column 3 empty, the row is
                    ' removed even when column 7 has a value. Both filters must pass for a row to
                    ' stay.
                    Select Case CoBlanco_0.SelectedIndex
                        Case 0
                            If txt_0 = "" Then lBorr = True
                        Case 1
                            If txt_0 <> "" Then lBorr = True
                    End Select
                    Select Case CoBlanco_1.SelectedIndex
                        Case 0
                            If txt_1 = "" Then lBorr = True
                        Case 1
                            If txt_1 <> "" Then lBorr = True
                    End Select
                End If
                ' Only surviving rows are counted. A row with values in both columns adds one to
                ' each total.
                If lBorr Then
                    LV.Items.RemoveAt(ixI)
                Else
                    If txt_0 <> "" Then iTFijas += 1
                    If txt_1 <> "" Then iTMez += 1
                End If
            Next
            ' LTotalPer_0 shows the first period's count and LTotalPer_1 the second period's
            ' count.
            LTotalPer_0.Text = iTFijas.ToString
            LTotalPer_1.Text = iTMez.ToString
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
End Class
End Namespace
