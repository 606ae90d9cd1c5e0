' Maintains weight ranges and their lines in two tabs: tab 0 lists range headers, and tab 1 lists
' lines, optionally filtered by the range code in TRango. Rellenar loads only the selected tab's
' grid into its DataSet. The first cell edit switches the form into edit mode, where Modo hides
' the other tab and disables reload, close and the filter until Grabar succeeds or the cancel
' button is used. Both DataSets are shared by loading, saving, printing and cancelling, and each
' stays Nothing until its tab has been loaded. F3 saves, F5 reloads, and F12 on the article column
' of the lines grid opens an article picker.
Imports StrTrazabilidad.StrT.Datos.Articulos


Namespace StrTrazabilidad
Public Class FArtRangosPeso
    ''' <summary>
    ''' _DS_Rangos backs the ranges grid on tab 0 and _DS_Lineas backs the lines grid on tab 1.
    ''' </summary>
    Dim _DS_Rangos As DataSet
    Dim _DS_Lineas As DataSet
    Private Sub FArtRangosPeso_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            Select Case e.KeyCode
                ' The shortcuts check the same button states that Modo sets, so F3 only saves in
                ' edit mode and F5 only reloads outside it.
                Case Keys.F3 : If TSB_Grabar.Visible Then Grabar()
                Case Keys.F5 : If BRehacerLista.Enabled Then Rellenar()
            End Select
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub FArtRangosPeso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any error during the initial load is swallowed without a message.
        Try : Rellenar()
        Catch ex As Exception : End Try
    End Sub

    Private Function Rellenar() As Boolean
        Try
            Dim SCom As String
            Select Case TabC.SelectedIndex
                Case 0
                    SCom = "SELECT RANGO,NOMBRE,ORDEN FROM TB_ART_RANGOS ORDER BY ORDEN,RANGO"
                    _Sesion.Db.DataGr_RellenaLista(StrGrRangos.StrGr, _DS_Rangos, SCom)
                    Modo(False)
                Case 1
                    SCom = "SELECT RANGO,CODIGO,NOMBRE,PESO_HASTA,ARTICULO FROM TB_ART_RANGOS_LIN"
                    ' An empty or "*" filter lists the lines of every range; any other text, for
                    ' example R1, adds a WHERE RANGO condition built from the text passed through
                    ' PonComillas.
                    Select Case TRango.Text
                        Case "", "*" 'si pones esto se mostraría taodo el tramo de peso
                        Case Else : SCom = SCom & " WHERE RANGO=" & _Sesion.Db.SQL.PonComillas(TRango.Text)
                    End Select
                    SCom = SCom & " ORDER BY RANGO,PESO_HASTA,CODIGO"
                    _Sesion.Db.DataGr_RellenaLista(StrGrLineas.StrGr, _DS_Lineas, SCom)
                    Modo(False)
            End Select
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub BArticulosCopiar_Click(sender As Object, e As EventArgs) Handles BArticulosCopiar.Click
        Try
            Select Case TabC.SelectedIndex
                Case 0 : StrGrRangos.StrGr.CopiarListado(False, False)
                Case 1 : StrGrLineas.StrGr.CopiarListado(False, False)
            End Select
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BArticulosImprimir_Click(sender As Object, e As EventArgs) Handles BArticulosImprimir.Click
        Try
            Select Case TabC.SelectedIndex
                ' Printing needs the tab to have been loaded at least once; the lines printout
                ' also receives the current range filter text.
                Case 0 : If _DS_Rangos IsNot Nothing Then Call New SW.Impresora.Lista().Imprimir_DT(_DS_Rangos.Tables(0), TabC.SelectedTab.Text)
                Case 1 : If _DS_Lineas IsNot Nothing Then Call New SW.Impresora.Lista().Imprimir_DT(_DS_Lineas.Tables(0), TabC.SelectedTab.Text, TRango.Text)
            End Select
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_Grabar_Click(sender As Object, e As EventArgs) Handles TSB_Grabar.Click
        Grabar()
    End Sub
    Private Function Grabar() As Boolean
        Try
            Dim RegGrabados As Boolean
            ' EndEdit on both grids commits a cell still being typed, so HasChanges below sees it.
            StrGrRangos.StrGr.EndEdit()
            StrGrLineas.StrGr.EndEdit()
            ' Only one set is saved per call, with ranges checked first; because edit mode hides
            ' the other tab, normally only one set holds changes.
            If _DS_Rangos IsNot Nothing AndAlso _DS_Rangos.HasChanges Then
                StrGrRangos.StrGr.TerminarEdicion()
                If _Sesion.Db.DataGr_GrabaCambios(StrGrRangos.StrGr, _DS_Rangos, False) Then RegGrabados = True Else MsgBox("Error grabando rangos")
            ElseIf _DS_Lineas IsNot Nothing AndAlso _DS_Lineas.HasChanges Then
                StrGrLineas.StrGr.TerminarEdicion()
                If _Sesion.Db.DataGr_GrabaCambios(StrGrLineas.StrGr, _DS_Lineas, False) Then RegGrabados = True Else MsgBox("Error grabando líneas")
            Else
                ' Having nothing to save counts as success, so the form still leaves edit mode.
                RegGrabados = True
            End If
            ' If saving failed, the form stays in edit mode so the user can retry or cancel.
            If RegGrabados Then Modo(False)
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Function

    Private Sub TSB_Cancelar_Click(sender As Object, e As EventArgs) Handles TSB_Cancelar.Click
        Try
            ' Rejecting the changes in both sets discards unsaved changes. Rellenar then reloads
            ' only the current tab's set and leaves edit mode.
            If _DS_Rangos IsNot Nothing Then _DS_Rangos.RejectChanges()
            If _DS_Lineas IsNot Nothing Then _DS_Lineas.RejectChanges()
            Rellenar()
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' _TempTab keeps the page removed in edit mode so Modo(False) can put it back.
    ''' </summary>
    Dim _TempTab As TabPage
    Private Function Modo(Edicion As Boolean) As Boolean
        Try
            TSB_Grabar.Visible = Edicion
            TSB_Cancelar.Visible = Edicion
            TSS_Edicion.Visible = Edicion
            TSB_Cerrar.Enabled = Not Edicion
            BRehacerLista.Enabled = Not Edicion
            GrFiltroLineas.Enabled = Not Edicion
            If Edicion Then
                ' The tab that is not selected is removed; for example, editing on TabRangos
                ' removes index 1, the lines tab.
                If TabC.TabPages.Count = 2 Then
                    If TabC.SelectedTab Is TabRangos Then
                        _TempTab = TabC.TabPages(1)
                        TabC.TabPages.RemoveAt(1)
                    Else
                        _TempTab = TabC.TabPages(0)
                        TabC.TabPages.RemoveAt(0)
                    End If
                Else
                    SW.Util.DarMensaje("Error??")
                End If
            Else
                ' The hidden page goes back to its original position, index 0 for TabRangos and
                ' index 1 otherwise; with two pages already present, nothing changes.
                If TabC.TabPages.Count = 1 Then
                    If _TempTab Is TabRangos Then
                        TabC.TabPages.Insert(0, _TempTab)
                    Else
                        TabC.TabPages.Insert(1, _TempTab)
                    End If
                Else
                    'ya está
                End If
            End If
            Return True
        Catch
        End Try
    End Function

    Private Sub StrGrLineas_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles StrGrRangos.CellBeginEdit, StrGrLineas.CellBeginEdit
        Try
            ' Edit mode is entered only once; calling Modo(True) again would find a single tab and
            ' show the error message.
            If Not TSB_Grabar.Visible Then Modo(True)
        Catch
        End Try
    End Sub

    Private Sub TSB_Cerrar_Click(sender As Object, e As EventArgs) Handles TSB_Cerrar.Click
        Me.Close()
    End Sub

    Private Sub BTipoRango_Click(sender As Object, e As EventArgs) Handles BTipoRango.Click
        ' The range picker writes its choice into TRango, which Rellenar uses as the lines filter.
        Rangos.Seleccionar(TRango, False, Nothing, "")
    End Sub

    Private Sub StrGrRangos_DoubleClick(sender As Object, e As EventArgs) Handles StrGrRangos.DoubleClick
        Try
            ' The drill-down works only outside edit mode, when both tabs exist. It copies column
            ' 0, the range code, of the current row into the filter, switches to the lines tab and
            ' reloads it.
            If TabC.TabPages.Count = 2 Then
                If StrGrRangos.StrGr.CurrentRow IsNot Nothing Then
                    TRango.Text = StrGrRangos.Texto(0, StrGrRangos.StrGr.CurrentRow.Index)
                    TabC.SelectedIndex = 1
                    Rellenar()
                End If
            End If
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BRehacerLista_Click(sender As Object, e As EventArgs) Handles BRehacerLista.Click
        Rellenar()
    End Sub

    Private Sub StrGrLineas_KeyDownGrid(sender As Object, e As KeyEventArgs) Handles StrGrLineas.KeyDownGrid
        Try
            Select Case e.KeyCode
                Case Keys.F12
                    If StrGrLineas.StrGr.CurrentCell Is Nothing Then Exit Sub
                    With StrGrLineas.StrGr.CurrentCell
                        Select Case .ColumnIndex
                            ' Column 4 matches ARTICULO, the fifth column of the lines query.
                            Case 4 'Articulos
                                Dim STmp As String
                                Dim SF As String = ""
                                STmp = StrGrLineas.Texto(.ColumnIndex, .RowIndex)
                                If STmp <> "" Then
                                    ' Text without a wildcard is wrapped, so "123" becomes "%123%"
                                    ' and matches code or name anywhere. Text that already has "%"
                                    ' is used as typed, and empty text opens the picker
                                    ' unfiltered.
                                    If InStr(STmp, "%") = 0 Then STmp = "%" & STmp & "%"
                                    SF = "(COD_ARTICULO LIKE " & _Sesion.Db.SQL.PonComillas(STmp) &
                                        " OR NOMBRE LIKE " & _Sesion.Db.SQL.PonComillas(STmp) & ")"
                                End If
                                STmp = StrT.Datos.Articulos.Seleccionar(Nothing, False, SF, "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
                                ' An empty result, such as a cancelled picker, leaves the cell
                                ' unchanged.
                                If STmp <> "" Then .Value = STmp
                        End Select
                    End With
            End Select
        Catch ex As Exception : SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub StrGrLineas_Load(sender As Object, e As EventArgs) Handles StrGrLineas.Load

    End Sub
End Class
End Namespace
