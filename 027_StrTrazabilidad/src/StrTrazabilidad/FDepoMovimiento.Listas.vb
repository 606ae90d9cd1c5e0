' Handles the deposit movement form's buttons, checkboxes and grid events: spreading a new output
' net weight over a summary line's elements, refreshing lists when filters change, counting
' selected packages, and marking elements by ID. The weight change reads article, lot and lot2
' from the selected summary row, builds a matching WHERE clause, runs an UPDATE and then rebuilds
' the summary with RellenaResumen. The checkbox and rebuild handlers only rerun the list-filling
' methods.
Imports System.Data.SqlClient
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class FDepoMovimiento
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub BCambiarPesoSalida_Click(sender As Object, e As EventArgs) Handles BCambiarPesoSalida.Click
        Try
            Dim drResumen = _StrGridResumen.FilaActual

            If drResumen Is Nothing Then
                MsgBox("Seleccione la línea")
                Exit Sub
            End If

            ' Column 2 holds the line's unit count; zero stops here because it is later the
            ' divisor for the unit weight.
            Dim n = SL.__DB.__A_Double(drResumen(2))
            If n = 0 Then
                SW.Util.DarMensaje("Cero unidades")
                Exit Sub
            End If

            Dim Art = drResumen(0).ToString
            Dim DesNuevoPeso = "artículo:" & Art
            Dim cc = "E.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(Art)

            Dim PesoAnt = drResumen(4).ToString
            Dim Lote As String
            Dim lote2 As String
            ' Offset for lot2's column: with the lot column shown, lot2 is at index 6, otherwise
            ' at 5.
            Dim ini = 0

            If Me.ChVerLote.Checked Then
                Lote = drResumen(5).ToString
                ini = 1
                DesNuevoPeso &= " lote:" & Lote
                ' An empty lot in the summary is matched as NULL in the table.
                If Lote = "" Then
                    cc &= " AND E.LOTE IS NULL"
                Else
                    cc &= " AND E.LOTE=" & _Sesion.Db.SQL.PonComillas(Lote)
                End If
            End If
            If Me.ChVerLote2.Checked Then
                lote2 = drResumen(5 + ini).ToString
                DesNuevoPeso &= " lote2:" & lote2
                If lote2 = "" Then
                    cc &= " AND E.LOTE2 IS NULL"
                Else
                    cc &= " AND E.LOTE2=" & _Sesion.Db.SQL.PonComillas(lote2)
                End If
            End If

            ' PesoAnt is passed as the starting value and is afterwards read as the new net
            ' weight.
            If SW.Util.StrInputBox("Peso neto de salida para el artículo: " & Art & vbCrLf &
                                        "Se repartirá proporcionalmente al nº de unidades de cada lote", PesoAnt, True, False, "", False, False, True, False) Then
                Dim PesoNeto = CDbl(PesoAnt)
                ' Example: a net weight of 120 over n = 40 units gives a unit weight of 3.
                Dim PesoUnitario = PesoNeto / n

                If MsgBox("¿Está seguro de que desea asignar un peso de " & PesoAnt & " al " & DesNuevoPeso & vbCrLf &
                          "Peso unitario = " & Format(PesoUnitario, "#,###,##0.00##"), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    Dim sql = "UPDATE TB_DEPO_ELEM"
                    ' Tare is zeroed so gross equals net, and each element gets its package count
                    ' times the unit weight (10 packages × 3 = 30), which spreads the total in
                    ' proportion to units.
                    sql &= " SET TARA_S=0,BRUTO_S=E.N_BULTOS*(" & _Sesion.Db.SQL.A_Numero(PesoUnitario) & ")"
                    sql &= " FROM TB_DEPO_ELEM E"
                    sql &= " JOIN TB_DEPO_CAB C ON C.COD_DEPO=E.COD_DEPO_E"
                    sql &= " JOIN TB_DEPO_CAB_PROP P ON C.COD_DEPO=P.COD_DEPO"
                    ' SqlCondi(True) applies the form's current filter, and cc narrows it to the
                    ' selected article and lots.
                    sql &= " WHERE " & SqlCondi(True)
                    sql &= " AND " & cc

                    Dim NumReg As Integer = _Sesion.Db.EjecutarSql(sql, False)

                    MsgBox(NumReg & " REGISTROS ACTUALIZADOS")

                    RellenaResumen()
                End If
            Else
                SW.Util.DarMensaje("Cancelado")
            End If

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub ChVerLote_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerLote.CheckedChanged
        RellenaResumen()
    End Sub

    Private Sub ChVerLote2_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerLote2.CheckedChanged
        RellenaResumen()
    End Sub
    Private Sub GridDepo_Click(sender As Object, e As EventArgs) Handles GridDepo.Click

    End Sub

    Private Sub GridView1_SelectionChanged(sender As Object, e As SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        Try
            Dim grid = _StrGridDepo.Seleccion
            Dim n = 0

            ' Adds up BULTOS over the selected rows; any error is swallowed, leaving the label
            ' unchanged.
            For Each Fila As DataRow In grid.Rows
                n += _Sesion.Db.A_Integer(Fila("BULTOS"))
            Next
            Me.LSeleccionBultos.Text = Format(n)

        Catch ex As Exception

        End Try


    End Sub

    Private Sub ChOmitirProcesados_CheckedChanged(sender As Object, e As EventArgs) Handles ChOmitirProcesados.CheckedChanged
        RellenaListaEnDeposito()
    End Sub

    Private Sub GrProceso_Paint(sender As Object, e As PaintEventArgs) Handles GrProceso.Paint

    End Sub

    Private Sub BBajarPorId_Click(sender As Object, e As EventArgs) Handles BBajarPorId.Click
        Try
            Dim ID As String

            ' Keeps prompting until the input box is cancelled; each accepted ID sets MARCADO=1
            ' and reloads the lists, and zero affected rows shows an error but keeps looping.
            Do
                ' Cleared on each pass so the prompt starts empty.
                ID = ""
                If SW.Util.StrInputBox("ID:", ID, True, False, "", False, False, True, False) Then
                    Dim sql = "UPDATE TB_DEPO_ELEM SET MARCADO=1 WHERE ID=" & ID.SQL_EntreComillas("'")

                    If _Sesion.Db.EjecutarSql(sql, False) <> 0 Then
                        RellenaListas()
                    Else
                        _ST.Core.Utilidades.W_Ko("Error marcando registro", 0, False)
                    End If
                Else
                    Exit Sub
                End If
            Loop


        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BRehacerListas_Click(sender As Object, e As EventArgs) Handles BRehacerListas.Click
        RellenaListas()
    End Sub
End Class
End Namespace
