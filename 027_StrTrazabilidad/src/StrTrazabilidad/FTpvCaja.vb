' Shows the cash movements of one selected cash box, optionally narrowed by collection id and a
' date range, as rows in a list view with a row count and the summed amount. On load the date
' boxes are set up and the list is filled once. Picking a box or a date only clears the results
' through Vaciar, and the list button calls RellenaLV again to rebuild them. RellenaLV builds the
' SQL, adds the columns the first time only, and fills the rows by position against the SELECT
' order.
Imports SW.Util
Imports SW
Imports System.Windows.Forms

Namespace StrTrazabilidad
Public Class FTpvCaja

    Private Sub FTpvCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_0)
            SW.Form.Control.Text.EventoUsarFlechaParaFecha(TFecha_1)
            RellenaLV()

        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the count, the total and the rows but keeps the columns. This lets RellenaLV skip
    ''' rebuilding the headers. On an exception it returns the default False.
    ''' </summary>
    Private Function Vaciar() As Boolean
        Try

            LInfo.Text = ""
            LTotal.Text = ""
            LV.Items.Clear()

            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
    Private Sub EncabezamientosLV()
        Try
            LV.Columns.Clear()

            ' The header order must match the SELECT column order, because RellenaLV fills the
            ' subitems by index.
            LV.Columns.Add("Fecha", 170, HorizontalAlignment.Left)
            LV.Columns.Add("Importe", 110, HorizontalAlignment.Right)
            LV.Columns.Add("Concepto", 200, HorizontalAlignment.Left)
            LV.Columns.Add("Referencia", 280, HorizontalAlignment.Left)
            LV.Columns.Add("Id_cobro", 120, HorizontalAlignment.Left)
            LV.Columns.Add("Usuario", 110, HorizontalAlignment.Left)
            LV.Columns.Add("Saldo", 140, HorizontalAlignment.Right)
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub

    Public Function RellenaLV() As Boolean
        Dim n As Integer
        Dim s As String
        Dim dt As DataTable
        Dim j As Integer
        Dim Importe As Double

        'PREPARACION
        Try

            ' Exit Try jumps past Return True, so the function returns False and the previous rows
            ' stay on screen. This also happens at form load while no box is chosen.
            If TCaja.Text = "" Then
                MsgBox("DEBE DE SELECCIONAR LA CAJA A ANALIZAR")
                Exit Try
            End If
            'VACIAMOS LA TABLA
            Vaciar()

            'EVITA RE-LLENAR LAS COLUMNAS
            If LV.Columns.Count = 0 Then EncabezamientosLV()

            'PONEMOS RELOJ DE ARENA
            Cursor.Current = Cursors.WaitCursor
            'ESCRIBIMOS CARTEL INICIO DE LA BUSQUEDA
            LInfo.Text = "Filtrando.."
            LInfo.Refresh()

            'BUSQUEDA
            s = "SELECT " _
            & "FECHA AS Fecha," _
            & "IMPORTE AS Importe," _
            & "CONCEPTO AS Concepto," _
            & "REFERENCIA AS Referencia," _
            & "ID_COBRO AS IdCobro," _
            & "USUARIO AS Usuario," _
            & "SALDO AS Saldo" _
            & " FROM TB_MOVIMIENTOS_CAJA"

            ' Single quotes in the box code are doubled so they stay inside the SQL string
            ' literal.
            s = s + " WHERE COD_CAJA='" & TCaja.Text.Replace("'", "''") & "'"

            If TIdCobro.Text <> "" Then
                s = s + _Sesion.Db.SQL.DimeFiltroSucesivo("TB_MOVIMIENTOS_CAJA", "ID_COBRO", TIdCobro.Text, False, False, ";")
            End If

            s = s + _Sesion.Db.SQL.CondicionFechas("FECHA", TFecha_0.Text, TFecha_1.Text, True, False)
            s = s + " ORDER BY FECHA"

            ' When there are no rows or no table, the loop is skipped, so n and Importe stay 0 and
            ' the labels show 0.
            dt = _Sesion.Db.DataTable(s, Nothing, "Table", False)
            If dt IsNot Nothing AndAlso dt.Rows.Count <> 0 Then
                For Each Registro As DataRow In dt.Rows
                    'CREAMOS NUEVA ITEMLISTA CON PRIMER CAMPO DE VISUALIZACION EN RETURNLIST (1 BASED !)
                    Dim It As New System.Windows.Forms.ListViewItem(Format(Registro(0), "G"))

                    'AÑADIMOS LOS DEMAS DATOS A LA LISTA
                    For j = 1 To 6
                        ' Index j follows the SELECT order, with 1 as Importe and 6 as Saldo. Only
                        ' Importe is added to the total. For example, rows with 10.5 and -3 give a
                        ' total of 7.5.
                        Select Case j
                            Case 1
                                Importe = Importe + _Sesion.Db.A_Double(Registro(j))

                                It.SubItems.Add(Format(_Sesion.Db.A_Double(Registro(j)), ""))
                            Case 6
                                It.SubItems.Add(Format(_Sesion.Db.A_Double(Registro(j)), ""))
                            Case Else
                                It.SubItems.Add(Registro(j).ToString)
                        End Select
                    Next

                    'AÑADIMOS EL ITEM A LA LISTA
                    LV.Items.Add(It)
                    ' n counts only the rows actually added. It becomes the number shown in LInfo.
                    n = n + 1
                Next
            End If

            'VISUALIZAMOS EL TOTAL
            LInfo.Text = "Rellenando.."
            LInfo.Refresh()

            LInfo.Text = Format(n, "")
            ' The total is formatted with the company's currency format rather than the plain
            ' format used for each row.
            LTotal.Text = Format(Importe, _ST.Core.Empresa.FormatoMoneda)
            LInfo.Refresh()

            'RESTAURAMOS EL PUNTERO
            Cursor.Current = Cursors.Default


            Return True
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Function
#Region "BOTONES"

    Private Sub BCaja_Click(sender As Object, e As EventArgs) Handles BCaja.Click
        Try
            ' The list is cleared only when a box was actually chosen. The user must then press
            ' the list button to reload it.
            If _ST.Core.Utilidades.Seleccionar(TCaja, "*", "TB_CAJAS", "", "", "", "Seleccione caja", False, LCaja, "") <> "" Then
                Vaciar()
            End If
        Catch ex As Exception
            MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BCerrar_Click(sender As Object, e As EventArgs) Handles BCerrar.Click
        Try
            Me.Close()
        Catch ex As Exception
            'NADA MENOS CERRAR EL FORMULARIO
        End Try
    End Sub

    Private Sub BFecha_0_Click(sender As Object, e As EventArgs) Handles BFecha_0.Click
        ' When a date is picked the stale results are cleared but not refetched.
        If MostrarCalendario(TFecha_0, "") Then Vaciar()
    End Sub

    Private Sub BFecha_1_Click(sender As Object, e As EventArgs) Handles BFecha_1.Click
        If MostrarCalendario(TFecha_1, "") Then Vaciar()
    End Sub
    Private Sub BLista_Click(sender As Object, e As EventArgs) Handles BLista.Click
        RellenaLV()
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub
#End Region

    Private Sub TFecha_0_Enter(sender As Object, e As EventArgs) Handles TFecha_0.Enter
        ' Selecting the whole text on entry lets a typed date replace the old one.
        TFecha_0.SelectAll()
    End Sub
    Private Sub TFecha_1_Enter(sender As Object, e As EventArgs) Handles TFecha_1.Enter
        TFecha_1.SelectAll()
    End Sub
End Class
End Namespace
