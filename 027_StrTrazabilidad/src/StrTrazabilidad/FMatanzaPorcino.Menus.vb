' Menu actions on the rows currently selected in the form's list. Before the incidence submenu
' opens, nine check items are labelled from the configuration of the current type. Picking one
' writes 1 or 0 into the matching CHECK column of every selected row. Other actions delete the
' selected records or generate a storage record from each, and both reload the list through
' RellenaLV afterwards.
Imports System.IO.IsolatedStorage
Imports StrExtensiones.Extensiones
Imports NorsaNia
Imports SW.Util

Namespace StrTrazabilidad
    Partial Public Class FMatanzaPorcino
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Maps index 1 to 9 to its check item; any other value returns Nothing, so callers must
        ''' stay within 1 to 9.
        ''' </summary>
        Private Function CheckMenuItem(I As Integer) As ToolStripMenuItem
            Select Case I
                Case 1
                    Return Check1ToolStripMenuItem
                Case 2
                    Return Check2ToolStripMenuItem
                Case 3
                    Return Check3ToolStripMenuItem
                Case 4
                    Return Check4ToolStripMenuItem
                Case 5
                    Return Check5ToolStripMenuItem
                Case 6
                    Return Check6ToolStripMenuItem
                Case 7
                    Return Check7ToolStripMenuItem
                Case 8
                    Return Check8ToolStripMenuItem
                Case 9
                    Return Check9ToolStripMenuItem
                Case Else
                    Return Nothing
            End Select
        End Function

        Private Sub CambiarIncidenciaMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles CambiarIncidenciaMenuItem.DropDownOpening
            Try
                For I = 1 To 9
                    ' Each label comes from the type's field TextoCheck1 to TextoCheck9, for
                    ' example TextoCheck3 for item 3.
                    Dim Texto As String = _Sesion.Matanza.Tipos.ValorCampo_s(_TipoMat, "TextoCheck" & I.ToString, False)
                    ' An empty text hides the item, so only configured checks appear; any
                    ' exception in the loop is swallowed and the remaining items keep their
                    ' previous state.
                    If Texto = "" Then
                        CheckMenuItem(I).Visible = False
                    Else
                        CheckMenuItem(I).Visible = True
                        CheckMenuItem(I).Text = Texto
                    End If
                Next
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' One handler serves all nine items.
        ''' </summary>
        Private Sub Check1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Check1ToolStripMenuItem.Click, Check2ToolStripMenuItem.Click, Check3ToolStripMenuItem.Click, Check4ToolStripMenuItem.Click, Check5ToolStripMenuItem.Click, Check6ToolStripMenuItem.Click, Check7ToolStripMenuItem.Click, Check8ToolStripMenuItem.Click, Check9ToolStripMenuItem.Click
            If PuedoCambiarSeleccion() Then
                Dim M As ToolStripMenuItem
                M = sender
                Dim Estado As String = M.Name
                ' The index is recovered from the item's name, so "Check7ToolStripMenuItem"
                ' reduces to "7" and targets column CHECK7.
                Estado = Estado.Replace("Check", "")
                Estado = Estado.Replace("ToolStripMenuItem", "")
                ' A name that does not reduce to a number does nothing.
                If IsNumeric(Estado) Then
                    Dim N As Integer
                    N = Estado
                    ' Only an exact "1" or "0" changes data; any other reply, including an empty
                    ' one, reports Cancelado.
                    Dim R As String = InputBox("Indique el valor de " & M.Text & " : 1 para marcar    0 para desmarcar)")
                    If R = "1" Then
                        ' Passes the selection, the table, the CHECK column, a description built
                        ' from the item's text and the value "1", with ID as the key column and
                        ' LInfo as the label.
                        Datos.CambiarSeleccion(Seleccion(), _TablaMat, "CHECK" & N.ToString, "Marcar " & M.Text, True, "1", "", "ID", Me.LInfo)
                    Else
                        If R = "0" Then
                            Datos.CambiarSeleccion(Seleccion(), _TablaMat, "CHECK" & N.ToString, "Desmarcar " & M.Text, True, "0", "", "ID", Me.LInfo)
                        Else
                            DarMensaje("Cancelado")
                        End If
                    End If
                End If
            End If
        End Sub

        Private Sub SeleccionBorrarMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionBorrarMenuItem.Click
            Try
                ' A nonzero SoloVisualiza configuration value blocks deletion before the
                ' confirmation is shown.
                If A_Integer(_ST.Core.ParametroConfiguracion("SoloVisualiza")) <> 0 Then
                    DarMensaje("No tiene permisos")
                    Exit Sub
                End If
                If PuedoCambiarSeleccion() = False Then Exit Sub
                If MsgBox("¿Está seguro de que desea borrar TODOS los registros seleccionados? NO HAY VUELTA ATRAS!!", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim Borrados As Integer
                    Dim Erroneos As Integer
                    For Each Fila As DataRow In Seleccion().Rows
                        ' The first column of each selected row is used as the record ID.
                        Dim ID As String = Fila.Item(0).ToString
                        ' A False result is counted as an error and the loop moves on to the next
                        ' row.
                        If ClMatanzaPorcino.BorrarRegistro(ID, _TablaMat) Then
                            Borrados += 1
                        Else
                            Erroneos += 1
                        End If
                    Next
                    Dim Mens As String = Borrados & " REGISTROS BORRADOS"
                    If Erroneos > 0 Then Mens &= vbCrLf & Erroneos & " registros erroneos"
                    MsgBox(Mens)
                    ' Reloads the list so deleted rows disappear from the view.
                    RellenaLV()
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub

        Private Sub CoLista_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoLista.SelectedIndexChanged
            ' Changing the chosen list reloads the view.
            RellenaLV()
        End Sub

        Public Sub New()
            ' Llamada necesaria por el diseñador.
            InitializeComponent()
            SW.Form.Posicion.generarEventosMantenerPosicion(Me)
            SW.Form.AmpliarSystemMenu(Me)
            ' Add cualquier inicialización después de la llamada a InitializeComponent().
        End Sub

        Private Sub GenerarRegistrosAlmacenMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarRegistrosAlmacenMenuItem.Click
            Try
                ' This action does not call PuedoCambiarSeleccion; it only stops when there is no
                ' selection at all.
                If Seleccion() Is Nothing Then
                    MsgBox("No ha selección!!")
                    Exit Sub
                End If
                Dim OK, KO As Integer
                For Each Fila As DataRow In Seleccion.Rows
                    Dim ID As String
                    ID = Fila.Item(0).ToString
                    ' An empty return counts as a failure, which per the message may mean the
                    ' record already existed; any other return counts as generated, so 5 rows with
                    ' 2 empty returns report 3 generated and 2 failures.
                    If ClMatanzaPorcino.PasarARecepcion(ID, _TablaMat, False) = "" Then
                        KO = KO + 1
                    Else
                        OK = OK + 1
                    End If
                Next
                MsgBox(OK & " registros generados" & vbCrLf & KO & " fallos (o ya existían)")
                RellenaLV()
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Sub
    End Class

End Namespace
