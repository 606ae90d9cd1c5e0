' Builds a stock-level proposal for finished products. It lists the articles that match the family
' and article filters, totals their delivery-note quantities over up to four date periods, and
' derives an average plus a minimum and maximum stock from a factor and a tolerance percentage.
' The period-count combo decides which period groups are visible, and that visibility drives the
' grid columns, which queries run and the column indexes RellenaLV writes. Rows can then be
' removed or have their minimum and maximum edited by double-click, and the selected rows are
' written back to ARTICULOS as STOCK_MIN and STOCK_MAX.
Imports SW
Imports StrExtensiones
Namespace StrTrazabilidad
Public Class FArtCalculoStock
    ''' <summary>
    ''' Sets up F12 selection on both filter boxes and fills the combos. Setting the period index to
    ''' 3, which is "4", raises CoNPeriodos_SelectedIndexChanged, so the form opens with all four
    ''' period groups shown and CoIgnorar at "3".
    ''' </summary>
    Private Sub FArtCalculoStock_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TFamilia)
            SW.Form.__Eventos.ColocarEventosSeleccionarF12(TArticulo)
            StrT.Datos.Articulos.menuContextual(TArticulo)
            CoIgnorar.Items.Add("1")
            CoIgnorar.Items.Add("2")
            CoIgnorar.Items.Add("3")
            CoIgnorar.Items.Add("4")
            CoIgnorar.SelectedIndex = 2

            CoNPeriodos.Items.Add("1")
            CoNPeriodos.Items.Add("2")
            CoNPeriodos.Items.Add("3")
            CoNPeriodos.Items.Add("4")
            CoNPeriodos.SelectedIndex = 3
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Clears the columns as well as the items so the next RellenaLV rebuilds the headers for the
    ''' new period count. GrP2 to GrP4 become visible as a contiguous run after GrP1, which
    ''' RellenaLV relies on when it writes quantities to fixed indexes 3 to 6 and places the summary
    ''' columns right after them.
    ''' </summary>
    Private Sub CoNPeriodos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoNPeriodos.SelectedIndexChanged
        Try
            LV.Items.Clear()
            LV.Columns.Clear()
            Select Case CoNPeriodos.Text
                Case "1"
                    GrP2.Visible = False
                    GrP3.Visible = False
                    GrP4.Visible = False
                Case "2"
                    GrP2.Visible = True
                    GrP3.Visible = False
                    GrP4.Visible = False
                Case "3"
                    GrP2.Visible = True
                    GrP3.Visible = True
                    GrP4.Visible = False
                Case "4"
                    GrP2.Visible = True
                    GrP3.Visible = True
                    GrP4.Visible = True
            End Select
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Each of these eight buttons opens the calendar for its matching start or end date box of a
    ''' period.
    ''' </summary>
    Private Sub BFP1Ini_Click(sender As Object, e As EventArgs) Handles BFP1Ini.Click
        Util.MostrarCalendario(TFP1Ini, "")
    End Sub

    Private Sub BFP1Fin_Click(sender As Object, e As EventArgs) Handles BFP1Fin.Click
        Util.MostrarCalendario(TFP1Fin, "")
    End Sub

    Private Sub BFP2Ini_Click(sender As Object, e As EventArgs) Handles BFP2Ini.Click
        Util.MostrarCalendario(TFP2Ini, "")
    End Sub

    Private Sub BFP2Fin_Click(sender As Object, e As EventArgs) Handles BFP2Fin.Click
        Util.MostrarCalendario(TFP2Fin, "")
    End Sub

    Private Sub BFP3Ini_Click(sender As Object, e As EventArgs) Handles BFP3Ini.Click
        Util.MostrarCalendario(TFP3Ini, "")
    End Sub

    Private Sub BFP3Fin_Click(sender As Object, e As EventArgs) Handles BFP3Fin.Click
        Util.MostrarCalendario(TFP3Fin, "")
    End Sub

    Private Sub BFP4Ini_Click(sender As Object, e As EventArgs) Handles BFP4Ini.Click
        Util.MostrarCalendario(TFP4Ini, "")
    End Sub

    Private Sub BFP4Fin_Click(sender As Object, e As EventArgs) Handles BFP4Fin.Click
        Util.MostrarCalendario(TFP4Fin, "")
    End Sub

    ''' <summary>
    ''' Shared by all eight date boxes. Any exception from the arrow-key date helper is ignored, so
    ''' typing is not interrupted.
    ''' </summary>
    Private Sub TFP1Ini_KeyDown(sender As Object, e As KeyEventArgs) Handles TFP1Ini.KeyDown, TFP1Fin.KeyDown, TFP2Ini.KeyDown, TFP2Fin.KeyDown, TFP3Ini.KeyDown, TFP3Fin.KeyDown, TFP4Ini.KeyDown, TFP4Fin.KeyDown
        Try
            SW.Form.Control.Text.UsarFlechasParaFecha(CType(sender, TextBox), e.KeyCode, "")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub BFamilia_Click(sender As Object, e As EventArgs) Handles BFamilia.Click
        ' Opens the family picker and writes the chosen code into TFamilia.
        _ST.Core.Empresa.Familias.WinPantallaSeleccionar(TFamilia, "{Codigo},{Nombre}", "", True, "{OmitirAnulados}", "{CampoCodigo}", False, Nothing, "")
    End Sub

    Private Sub BArticulo_Click(sender As Object, e As EventArgs) Handles BArticulo.Click
        ' Opens the article picker, showing code and name, and returns the code into TArticulo.
        StrT.Datos.Articulos.Seleccionar(TArticulo, True, "", "", False, "COD_ARTICULO,NOMBRE", "COD_ARTICULO,NOMBRE", "COD_ARTICULO", False)
    End Sub

    Private Sub BCopiar_Click(sender As Object, e As EventArgs) Handles BCopiar.Click
        ' Copies the grid contents through the shared ListView helper.
        SW.Form.Control.LV.Copiar(LV, True, False)
    End Sub

    Private Sub BRehacerLista_Click(sender As Object, e As EventArgs) Handles BRehacerLista.Click
        RellenaLV()
    End Sub

    ''' <summary>
    ''' Runs in two passes. The first fills the article rows and puts one quantity per visible
    ''' period in each row. The second averages those quantities, removes rows with too many empty
    ''' periods, and writes the average, the corrected average and the min/max columns. Returns True
    ''' on success; if an exception is caught it is shown and no value is returned explicitly.
    ''' </summary>
    Private Function RellenaLV() As Boolean
        Try
            Dim S As String
            Dim TMedia As DataTable
            Dim TMedia2 As DataTable
            Dim TMedia3 As DataTable
            Dim TMedia4 As DataTable

            ' Headers are added only when the grid has none, which happens after a period-count
            ' change; a plain refresh keeps the existing layout. With four periods the indexes
            ' are: 0 code, 1 name, 2 unit, 3 to 6 quantities, 7 average, 8 corrected average, 9
            ' minimum and 10 maximum.
            If LV.Columns.Count = 0 Then
                LV.Columns.Add("Código", 100, HorizontalAlignment.Left)
                LV.Columns.Add("Nombre", 180, HorizontalAlignment.Left)
                LV.Columns.Add("Ud", 50, HorizontalAlignment.Left)
                If GrP1.Visible Then LV.Columns.Add("Cantidad1", 120, HorizontalAlignment.Right)
                If GrP2.Visible Then LV.Columns.Add("Cantidad2", 120, HorizontalAlignment.Right)
                If GrP3.Visible Then LV.Columns.Add("Cantidad3", 120, HorizontalAlignment.Right)
                If GrP4.Visible Then LV.Columns.Add("Cantidad4", 120, HorizontalAlignment.Right)

                LV.Columns.Add("Media", 120, HorizontalAlignment.Right)
                LV.Columns.Add("Cantidad media", 120, HorizontalAlignment.Right)
                LV.Columns.Add("Cantidad mínima", 120, HorizontalAlignment.Right)
                LV.Columns.Add("Cantidad máxima", 120, HorizontalAlignment.Right)

            End If

            ' Only finished products are listed. TIPO_PRECIO fills the Ud column and is later
            ' turned into KG or UD.
            S = "SELECT A.COD_ARTICULO AS Código, A.NOMBRE AS Nombre,A.TIPO_PRECIO"
            S = S & " FROM ARTICULOS A"
            S = S & " WHERE A.CH_PRODUCTO_TERMINADO=1"

            Dim SArticulo As String
            Dim SFamilia As String

            SArticulo = SL.__DB.__SQL.__ReemplazarComodines(TArticulo.Text, "%", "_")
            SFamilia = SL.__DB.__SQL.__ReemplazarComodines(TFamilia.Text, "%", "_")
            ' If the processed text still contains % or _, the filter is told to treat them as
            ' wildcards. The flag is reset before the family check so the article result does not
            ' carry over.
            Dim ComodinesIntegroEnElDato As Boolean
            If InStr(SArticulo, "%") > 0 Or InStr(SArticulo, "_") > 0 Then
                ComodinesIntegroEnElDato = True
            End If
            ' ";" is passed as the separator, so a box may hold several values.
            S = S & _Sesion.Db.SQL.DimeFiltroSucesivo("A", "COD_ARTICULO", SArticulo, ComodinesIntegroEnElDato, False, ";")
            ComodinesIntegroEnElDato = False
            If InStr(SFamilia, "%") > 0 Or InStr(SFamilia, "_") > 0 Then
                ComodinesIntegroEnElDato = True
            End If
            S = S & _Sesion.Db.SQL.DimeFiltroSucesivo("A", "FAMILIA", SFamilia, ComodinesIntegroEnElDato, False, ";")

            _Sesion.Db.LV_Rellenar(LV, S, Nothing, Nothing, True, 0, True, False)

            TMedia = Nothing
            TMedia2 = Nothing
            TMedia3 = Nothing
            TMedia4 = Nothing
            Dim SQ1 As String
            Dim SQ2 As String
            Dim SQ3 As String
            Dim SQ4 As String
            Dim SQ5 As String

            ' The base query totals kilograms and units per article across delivery notes with no
            ' cancellation date, joining header and lines on COD_PEDIDO. Each visible period
            ' appends its own FECHA_CIERRE range before the shared grouping.
            SQ1 = "SELECT L.COD_ARTICULO,SUM(L.KG_REAL),SUM(L.UD_REAL) FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C," & _ST.Core.Empresa.Docs.TablaAlbVLin & " L"
            SQ1 = SQ1 & " WHERE C.COD_PEDIDO=L.COD_PEDIDO AND C.FECHA_ANULACION IS NULL"

            SQ2 = ""
            If GrP1.Visible Then SQ2 = SQ1 & _Sesion.Db.SQL.CondicionFechas("FECHA_CIERRE", TFP1Ini.Text, TFP1Fin.Text, True, False)
            SQ3 = ""
            If GrP2.Visible Then SQ3 = SQ1 & _Sesion.Db.SQL.CondicionFechas("FECHA_CIERRE", TFP2Ini.Text, TFP2Fin.Text, True, False)
            SQ4 = ""
            If GrP3.Visible Then SQ4 = SQ1 & _Sesion.Db.SQL.CondicionFechas("FECHA_CIERRE", TFP3Ini.Text, TFP3Fin.Text, True, False)
            SQ5 = ""
            If GrP4.Visible Then SQ5 = SQ1 & _Sesion.Db.SQL.CondicionFechas("FECHA_CIERRE", TFP4Ini.Text, TFP4Fin.Text, True, False)
            ' The grouping clause is appended even to the empty strings of hidden periods. Those
            ' queries never run, because each DataTable call is guarded by the same visibility
            ' test.
            S = " GROUP BY L.COD_ARTICULO"
            S = S & " ORDER BY L.COD_ARTICULO"
            SQ2 = SQ2 & S
            SQ3 = SQ3 & S
            SQ4 = SQ4 & S
            SQ5 = SQ5 & S

            If GrP1.Visible Then TMedia = _Sesion.Db.DataTable(SQ2, Nothing, "Table", False)
            If GrP2.Visible Then TMedia2 = _Sesion.Db.DataTable(SQ3, Nothing, "Table", False)
            If GrP3.Visible Then TMedia3 = _Sesion.Db.DataTable(SQ4, Nothing, "Table", False)
            If GrP4.Visible Then TMedia4 = _Sesion.Db.DataTable(SQ5, Nothing, "Table", False)
            ' Cual picks the DataRow column: 1 is SUM(KG_REAL) when the price type is empty or 0,
            ' and 2 is SUM(UD_REAL) when it is 1. It is declared outside the loop, so any other
            ' type keeps the previous item's choice.
            Dim Cual As Integer
            For Each I As ListViewItem In LV.Items
                Dim Cod As String
                Dim QUd As String
                Cod = I.Text
                QUd = I.SubItems.Item(2).Text
                Select Case QUd
                    Case "", "0" : I.SubItems.Item(2).Text = "KG" : Cual = 1
                    Case "1" : I.SubItems.Item(2).Text = "UD" : Cual = 2
                End Select

                If GrP1.Visible Then
                    ' Linear scan for the article code. Grouping yields at most one row per code,
                    ' so the first match ends the search. An article with no matching row gets
                    ' nothing written in this period's cell.
                    For Each R As DataRow In TMedia.Rows
                        If R.Item(0).ToString = Cod Then
                            I.SubItems.Item(3).Text = Format(_Sesion.Db.A_Double(R.Item(Cual)), "0.00")
                            Exit For
                        End If
                    Next
                End If

                If GrP2.Visible Then
                    For Each R As DataRow In TMedia2.Rows
                        If R.Item(0).ToString = Cod Then
                            I.SubItems.Item(4).Text = Format(_Sesion.Db.A_Double(R.Item(Cual)), "0.00")
                            Exit For
                        End If
                    Next
                End If
                If GrP3.Visible Then
                    For Each R As DataRow In TMedia3.Rows
                        If R.Item(0).ToString = Cod Then
                            I.SubItems.Item(5).Text = Format(_Sesion.Db.A_Double(R.Item(Cual)), "0.00")
                            Exit For
                        End If
                    Next
                End If

                If GrP4.Visible Then
                    For Each R As DataRow In TMedia4.Rows
                        If R.Item(0).ToString = Cod Then
                            I.SubItems.Item(6).Text = Format(_Sesion.Db.A_Double(R.Item(Cual)), "0.00")
                            Exit For
                        End If
                    Next
                End If
            Next

            Dim Factor As Double
            Dim Tolerancia As Double

            ' The tolerance is typed as a percentage, so 20 becomes 0.2.
            Factor = TFactor.Text.A_Double
            Tolerancia = TTolerancia.Text.A_Double / 100

            ' The visible-period tests here mirror the first pass, so indexes 3 to 6 always hold
            ' the matching period's quantity.
            For Each I As ListViewItem In LV.Items
                Dim Media As Double
                Media = 0
                Dim PeriodosSinVentas As Integer = 0
                Dim NSumados As Integer
                NSumados = 0
                If GrP1.Visible Then
                    NSumados = NSumados + 1
                    Dim Dato As Double
                    Dato = I.SubItems.Item(3).Text.A_Double()
                    ' A zero quantity turns the row red and counts toward the removal threshold.
                    If Dato = 0 Then PeriodosSinVentas = PeriodosSinVentas + 1 : I.ForeColor = Color.Red
                    Media = Media + Dato
                End If
                If GrP2.Visible Then
                    NSumados = NSumados + 1
                    Dim Dato As Double
                    Dato = I.SubItems.Item(4).Text.A_Double()
                    If Dato = 0 Then PeriodosSinVentas = PeriodosSinVentas + 1 : I.ForeColor = Color.Red
                    Media = Media + Dato
                End If
                If GrP3.Visible Then
                    NSumados = NSumados + 1
                    Dim Dato As Double
                    Dato = I.SubItems.Item(5).Text.A_Double()
                    If Dato = 0 Then PeriodosSinVentas = PeriodosSinVentas + 1 : I.ForeColor = Color.Red
                    Media = Media + Dato
                End If
                If GrP4.Visible Then
                    NSumados = NSumados + 1
                    Dim Dato As Double
                    Dato = I.SubItems.Item(6).Text.A_Double()
                    If Dato = 0 Then PeriodosSinVentas = PeriodosSinVentas + 1 : I.ForeColor = Color.Red
                    Media = Media + Dato
                End If
                ' A row is removed once its zero-sale periods reach CoIgnorar. With the default of
                ' 3 and four periods, an article with three empty periods is dropped and one with
                ' two is kept.
                If Not CInt(CoIgnorar.Text) > PeriodosSinVentas Then
                    LV.Items.Remove(I)
                Else
                    ' Example with four periods of 10, 0, 20 and 30, factor 1.5 and tolerance 20.
                    ' The average is 60/4 = 15.00 at index 7, the corrected value is 22.50 at
                    ' index 8, the minimum is 22.5 × 0.8 = 18.00 at index 9 and the maximum is
                    ' 22.5 × 1.2 = 27.00 at index 10.
                    Media = Media / NSumados
                    I.SubItems.Item(2 + NSumados + 1).Text = Format(Media, "0.00")
                    Dim MediaCorregida = Media * Factor
                    ' A zero corrected average, from zero sales or an empty factor, leaves the
                    ' last three columns as they were.
                    If Not MediaCorregida = 0 Then
                        I.SubItems.Item(2 + NSumados + 2).Text = Format(MediaCorregida, "0.00")
                        I.SubItems.Item(2 + NSumados + 3).Text = Format(MediaCorregida * (1 - Tolerancia), "0.00")
                        I.SubItems.Item(2 + NSumados + 4).Text = Format(MediaCorregida * (1 + Tolerancia), "0.00")
                    End If
                End If
            Next
            LV.Refresh()
            Return True
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Requires the ARTICULOS_EDITAR permission and writes only the selected rows. The last two
    ''' columns are read as minimum and maximum, matching the header order RellenaLV builds, and are
    ''' formatted as whole numbers with "0". Each update counts as a success or a failure, and the
    ''' totals are shown in a message list.
    ''' </summary>
    Private Sub ActualizarSeleccion_Click(sender As Object, e As EventArgs) Handles ActualizarSeleccion.Click
        Try
            Dim S As String
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ARTICULOS_EDITAR", True) Then
                Dim LM As New FListaMensajes
                Dim NReg As Integer
                Dim NRegFallo As Integer
                NReg = 0
                NRegFallo = 0
                Dim Cols As Integer
                Dim Kmax As Integer
                Dim Kmin As Integer
                Cols = LV.Columns.Count
                Kmax = Cols - 1
                Kmin = Cols - 2
                For Each I As ListViewItem In LV.SelectedItems
                    Dim COD As String
                    COD = I.Text
                    If Not COD = "" Then
                        S = "UPDATE ARTICULOS SET"
                        S = S & " STOCK_MIN=" & Format(_Sesion.Db.A_Double(I.SubItems.Item(Kmin).Text), "0")
                        S = S & ",STOCK_MAX=" & Format(_Sesion.Db.A_Double(I.SubItems.Item(Kmax).Text), "0")
                        ' Single quotes in the code are doubled so the SQL literal stays intact.
                        S = S & " WHERE COD_ARTICULO='" & Replace(COD, "'", "''") & "'"
                        If _Sesion.Db.EjecutarSql(S, False) Then
                            NReg = NReg + 1
                        Else
                            NRegFallo = NRegFallo + 1
                            LM.NuevaLinea("Fallo artículo:" & COD)
                        End If
                    End If
                Next
                LM.NuevaLinea(NReg & " registros actualizados")
                If NRegFallo > 0 Then LM.NuevaLinea(NRegFallo & " FALLOS ****")
                LM.ShowDialog()
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub LV_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LV.ColumnClick
        Try
            ' Sorts by the clicked column; errors are ignored.
            SW.Form.Control.LV.Ordenar(LV, e.Column, False, "")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Edits the minimum, then the maximum, of the focused row in the grid only; the values reach
    ''' the database when ActualizarSeleccion is used. Each prompt is prefilled with the current
    ''' value, and when StrInputBox returns False the cell is left as it was.
    ''' </summary>
    Private Sub LV_DoubleClick(sender As Object, e As EventArgs) Handles LV.DoubleClick
        Try
            If Not LV.FocusedItem Is Nothing Then
                Dim i As ListViewItem
                i = LV.FocusedItem
                Dim Cols As Integer
                Dim Kmax As Integer
                Dim Kmin As Integer
                Cols = LV.Columns.Count
                Kmax = Cols - 1
                Kmin = Cols - 2
                Dim Dato As Double
                Dim Cod As String
                Dim Des As String
                Dato = i.SubItems.Item(Kmin).Text.A_Double
                Cod = i.Text
                Des = i.SubItems.Item(1).Text
                Dim SDato As String
                SDato = Format(Dato)
                If Util.StrInputBox("Stock mínimo de " & Cod & "-" & Des, SDato, True, False, "", False, False, False, False) Then
                    i.SubItems.Item(Kmin).Text = SDato
                End If
                Dato = i.SubItems.Item(Kmax).Text.A_Double
                SDato = Format(Dato)
                If Util.StrInputBox("Stock máximo de " & Cod & "-" & Des, SDato, True, False, "", False, False, False, False) Then
                    i.SubItems.Item(Kmax).Text = SDato
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")

        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected rows from the grid only, so a later ActualizarSeleccion skips them; the
    ''' article table is not changed here.
    ''' </summary>
    Private Sub BBorrarSeleccion_Click(sender As Object, e As EventArgs) Handles BBorrarSeleccion.Click
        Try
            For Each I As ListViewItem In LV.SelectedItems
                LV.Items.Remove(I)
            Next
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try

    End Sub
End Class
End Namespace
