' Handles the warehouse screen's printing, its bulk backfill of missing prices, and its drill-down
' from the raw-material (MP) and finished-product (PT) grids into lists of individual elements.
' The printer, preview and text-editor menu items all call Imprimir with a device code. Imprimir
' merges column widths from both grid tables, optionally combines the tables through AgruparDT,
' and renders each one as monospaced text through ImprimirDT onto one StrPrint instance before
' starting output. The detail buttons go through VerDetalleElementos, which builds a WHERE clause
' from the filter textboxes or the grid selection. Several handlers share state: the two grid
' managers, the printer settings in _PSettings, which SplitC panels are collapsed, and the filter
' fields.
Imports SW


Imports DorraLor
Imports StrExtensiones
Imports StrGeneradorArchivos
Imports DrameZa
Imports DevExpress.XtraBars


#Region "Reports"
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Menu
Imports SL
Imports SL.Datos
Imports NorsaNia
Imports DevExpress.XtraGrid.Columns


Imports StrDbSchema

Imports System.Drawing.Printing
#End Region

Namespace StrTrazabilidad
Partial Public Class FAlmacen
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs five UPDATEs in sequence, each copying a price from the ARTICULOS row with the same
    ''' article code into rows whose price is null or zero, and only when the article's own value is
    ''' non-zero. After each statement, the affected count returned by EjecutarSql is shown in its
    ''' own message box.
    ''' </summary>
    Private Sub AsignarATodosLosElementosSinValorarMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarATodosLosElementosSinValorarMenuItem.Click
        Try
            ' *** MATERIA PRIMA
            Dim Sql As String = "UPDATE ELEM_RECEPCION SET PRECIO_COMPRA=A.PRECIO_COMPRA FROM ELEM_RECEPCION E,ARTICULOS A WHERE E.COD_ARTICULO=A.COD_ARTICULO AND (E.PRECIO_COMPRA IS NULL OR E.PRECIO_COMPRA=0) AND A.PRECIO_COMPRA<>0"
            Dim Filtradas As Integer = _Sesion.Db.EjecutarSql(Sql, False)
            MsgBox(Filtradas & " PRECIOS DE COMPRA ASIGNADOS A MATERIA PRIMA")

            Sql = "UPDATE ELEM_RECEPCION SET PrecioVenta=A.PRECIO_MIN_VENTA FROM ELEM_RECEPCION E,ARTICULOS A WHERE E.COD_ARTICULO=A.COD_ARTICULO AND (E.PrecioVenta IS NULL OR E.PrecioVenta=0) AND A.PRECIO_MIN_VENTA<>0"
            Filtradas = _Sesion.Db.EjecutarSql(Sql, False)
            MsgBox(Filtradas & " PRECIOS MINIMO DE VENTA ASIGNADOS A MATERIA PRIMA")
            ' The finished-product table name comes from company configuration and is concatenated
            ' into the statement, so these three updates run against whichever table that setting
            ' names.
            Sql = "UPDATE " & _ST.Core.Empresa.TablaPT & " SET PRECIO_ALMACEN=A.COSTE_ESTANDAR FROM " & _ST.Core.Empresa.TablaPT & " E,ARTICULOS A WHERE E.COD_ARTICULO=A.COD_ARTICULO AND (E.PRECIO_ALMACEN IS NULL OR E.PRECIO_ALMACEN=0) AND A.COSTE_ESTANDAR<>0"
            Filtradas = _Sesion.Db.EjecutarSql(Sql, False)
            MsgBox(Filtradas & " PRECIOS COSTE ASIGNADOS A PRODUCTO")
            ' This runs after the standard-cost update, so it only fills rows still at zero or
            ' null, where the article had no non-zero standard cost. Purchase price acts as a
            ' fallback, and swapping the two statements would change which price wins.
            Sql = "UPDATE " & _ST.Core.Empresa.TablaPT & " SET PRECIO_ALMACEN=A.PRECIO_COMPRA FROM " & _ST.Core.Empresa.TablaPT & " E,ARTICULOS A WHERE E.COD_ARTICULO=A.COD_ARTICULO AND (E.PRECIO_ALMACEN IS NULL OR E.PRECIO_ALMACEN=0) AND A.PRECIO_COMPRA<>0"
            Filtradas = _Sesion.Db.EjecutarSql(Sql, False)
            MsgBox(Filtradas & " PRECIOS DE COMPRA ASIGNADOS A PRODUCTO TERMINADO")
            Sql = "UPDATE " & _ST.Core.Empresa.TablaPT & " SET PrecioVenta=A.PRECIO_MIN_VENTA FROM " & _ST.Core.Empresa.TablaPT & " E,ARTICULOS A WHERE E.COD_ARTICULO=A.COD_ARTICULO AND (E.PrecioVenta IS NULL OR E.PrecioVenta=0) AND A.PRECIO_MIN_VENTA<>0"
            Filtradas = _Sesion.Db.EjecutarSql(Sql, False)
            MsgBox(Filtradas & " PRECIOS MINIMO DE VENTA ASIGNADOS A PRODUCTO TERMINADO")
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
#Region "Impresión"
    Private Sub TSB_Imprimir_Click(sender As Object, e As EventArgs) Handles TSB_Imprimir.Click
        ' Opens the print menu as a popup anchored to the toolbar, 250 pixels in and halfway down
        ' its height, so the printer, preview, editor and settings items are reached from one
        ' button.
        SW.Form.Control.__Menu.__PopUp(TS1, ImprimirMenuItem, 250, CInt((TS1.Height) / 2))
    End Sub

    ''' <summary>
    ''' Chooses its output from the split panels. If the MP panel is collapsed it returns a copy of
    ''' the PT table; if the PT panel is collapsed it returns a copy of MP. Otherwise it folds PT
    ''' rows into MP rows that share the code in column 0. On any exception it shows the error and
    ''' returns Nothing.
    ''' </summary>
    Private Function AgruparDT(DT_MP As DataTable, DT_PT As DataTable) As DataTable
        Try
            If SplitC.Panel1Collapsed Then
                ' Clone copies only the schema, and ImportRow copies each row, so the summing
                ' below never touches the tables bound to the grids.
                Dim DT As DataTable = DT_PT.Clone
                For Each DR As DataRow In DT_PT.Rows
                    DT.ImportRow(DR)
                Next
                Return DT
            ElseIf SplitC.Panel2Collapsed Then
                Dim DT As DataTable = DT_MP.Clone
                For Each DR As DataRow In DT_MP.Rows
                    DT.ImportRow(DR)
                Next
                Return DT
            Else
                Dim DT As DataTable = DT_MP.Clone

                For Each DR As DataRow In DT_MP.Rows
                    DT.ImportRow(DR)
                Next

                Dim DT2 As DataTable = DT_PT.Clone
                For Each DR As DataRow In DT_PT.Rows
                    DT2.ImportRow(DR)
                Next


                ' Walks PT rows from last to first. A PT row with an empty code is skipped before
                ' the match test, so in the merged case it never reaches the result.
                For I As Integer = DT2.Rows.Count - 1 To 0 Step -1
                    Dim D2R As DataRow = DT2.Rows(I)
                    Dim CodProducto As String = D2R.Item(0).ToString
                    If CodProducto = "" Then Continue For
                    Dim BEncontrado As Boolean = False
                    ' Takes the first MP row whose column-0 text equals the PT code; the search is
                    ' linear for every PT row.
                    For Each DR As DataRow In DT.Rows
                        If DR.Item(0).ToString = CodProducto Then
                            ' SUMAR LOS PT CON MP
                            DR.Item(2) = SW.__DB.__A_Double(D2R.Item(2)) + SW.__DB.__A_Double(DR.Item(2))
                            DR.Item(3) = SW.__DB.__A_Double(D2R.Item(3)) + SW.__DB.__A_Double(DR.Item(3))
                            DR.Item(4) = SW.__DB.__A_Double(D2R.Item(4)) + SW.__DB.__A_Double(DR.Item(4))
                            DR.Item(_ColCantidad) = SW.__DB.__A_Double(D2R.Item(_ColCantidad)) + SW.__DB.__A_Double(DR.Item(_ColCantidad))
                            Dim VC As Double = SW.__DB.__A_Double(DR.Item(_ColImpCompra))
                            Dim VC2 As Double = SW.__DB.__A_Double(D2R.Item(_ColImpCompra))
                            DR.Item(_ColImpCompra) = VC + VC2
                            DR.Item(_ColImpVenta) = SW.__DB.__A_Double(D2R.Item(_ColImpVenta)) + SW.__DB.__A_Double(DR.Item(_ColImpVenta))

                            ' Unit prices are recalculated from the summed totals rather than
                            ' added. The unit column is assumed to sit directly before each amount
                            ' column, as the CU/VU notes show. A zero total quantity blanks all
                            ' four price cells, which also avoids dividing by zero.
                            Dim Cantidad As Double = SW.__DB.__A_Double(DR.Item(_ColCantidad))
                            If Cantidad = 0 Then
                                DR.Item(_ColImpCompra - 1) = System.DBNull.Value 'CU
                                DR.Item(_ColImpVenta - 1) = System.DBNull.Value 'VU
                                DR.Item(_ColImpCompra) = System.DBNull.Value 'VC
                                DR.Item(_ColImpVenta) = System.DBNull.Value 'VV
                            Else
                                If SW.__DB.__A_Double(DR.Item(_ColImpCompra)) = 0 Then
                                    DR.Item(_ColImpCompra - 1) = System.DBNull.Value 'CU
                                    DR.Item(_ColImpCompra) = System.DBNull.Value 'VC
                                Else
                                    ' = VC / cantidad 
                                    DR.Item(_ColImpCompra - 1) = CDbl(Format(SW.__DB.__A_Double(DR.Item(_ColImpCompra)) / Cantidad, "0.00")) 'CU
                                End If
                                If SW.__DB.__A_Double(DR.Item(_ColImpVenta)) = 0 Then
                                    DR.Item(_ColImpVenta - 1) = System.DBNull.Value
                                    DR.Item(_ColImpVenta) = System.DBNull.Value
                                Else
                                    DR.Item(_ColImpVenta - 1) = CDbl(Format(SW.__DB.__A_Double(DR.Item(_ColImpVenta)) / Cantidad, "0.00"))
                                End If
                            End If

                            BEncontrado = True
                            Exit For
                        End If
                    Next
                    ' A PT code with no matching MP row is appended as a row of its own.
                    If BEncontrado = False Then
                        DT.ImportRow(D2R)
                    End If
                Next
                ' Sorting needs a column named Codigo; if it is missing, the exception is caught
                ' and the function returns Nothing.
                Dim DV As DataView = DT.DefaultView
                DV.Sort = "Codigo"
                Return DV.ToTable



            End If

        Catch ex As Exception
            Util.MostrarError(ex, "")
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Renders a table as fixed-width text lines. It prints a blank line, the title and another
    ''' blank line, then the header framed by dash rules, then one line per row with a blank line
    ''' between groups of three, and two blank lines at the end. A column whose width is zero or
    ''' negative is left out, and Anchos must have an entry for every column index of DT.
    ''' </summary>
    Private Function ImprimirDT(ByRef StrP As StrPrint.StrPrint, ByRef DT As DataTable, Anchos As Integer(), Titulo As String, Tabulacion As Integer) As Boolean
        Try

            Dim Espacios As String
            ' Tabulacion becomes a left indent of that many spaces, put in front of every line,
            ' including the rules.
            If Tabulacion > 0 Then Espacios = Space(Tabulacion) Else Espacios = ""
            Dim FuenteT As New Font("Courier New", 8, FontStyle.Bold)
            Dim FuenteV As New Font("Courier New", 8, FontStyle.Regular)
            StrP.DibujaTexto("N", " ", FuenteT, 0, Nothing, 0)
            StrP.DibujaTexto("N", Espacios & Titulo, FuenteT, 0, Nothing, 0)
            StrP.DibujaTexto("N", " ", FuenteT, 0, Nothing, 0)
            Dim LineaC As String = ""
            For ColD As Integer = 0 To DT.Columns.Count - 1
                If Anchos(ColD) <= 0 Then Continue For
                Dim TituloC As String = DT.Columns(ColD).Caption
                ' The column name stands in when a column has no caption.
                If TituloC = "" Then TituloC = DT.Columns(ColD).ColumnName
                If __Tipos.__EsNumerico(DT.Columns(ColD).DataType) Then
                    ' Numeric headers are right-aligned in width minus one, plus a trailing space,
                    ' to match how the values are laid out below them.
                    LineaC &= (TituloC.STR_PonEspacios((Anchos(ColD) - 1), True, True)) & " "
                Else ' String
                    LineaC &= (TituloC.STR_PonEspacios(Anchos(ColD), False, True))
                End If
            Next
            ' Each rule is as long as the header line, so it exactly spans the printed columns.
            StrP.DibujaTexto("N", Espacios & New String("—"c, Len(LineaC)), FuenteT, 0, Nothing, 0)
            StrP.DibujaTexto("N", Espacios & LineaC, FuenteT, 0, Nothing, 0)
            StrP.DibujaTexto("N", Espacios & New String("—"c, Len(LineaC)), FuenteT, 0, Nothing, 0)
            StrP.DibujaTexto("N", " ", FuenteT, 0, Nothing, 0)
            Dim CL As Integer = 0
            For Each D_R As DataRow In DT.Rows
                CL += 1
                ' CL counts 1, 2, 3 and, on reaching 4, resets to 1 and prints a blank line first.
                ' Rows 1 to 3 therefore print together, a gap comes before row 4, and another
                ' before row 7.
                If CL = 4 Then
                    CL = 1
                    StrP.DibujaTexto("N", "  ", FuenteV, 0, Nothing, 0)
                End If
                LineaC = ""

                For ColD As Integer = 0 To DT.Columns.Count - 1
                    If Anchos(ColD) <= 0 Then Continue For
                    If __Tipos.__EsNumerico(DT.Columns(ColD).DataType) Then
                        If IsDBNull(D_R.Item(ColD)) Then
                            Dim TmpV1 As String = ""
                            ' A null numeric cell prints as blanks of the same width, so later
                            ' columns stay aligned.
                            LineaC &= TmpV1.STR_PonEspacios((Anchos(ColD) - 1), True, False) & " "
                        Else
                            ' Example: 1234567.5 prints as "1,234,567.50", with group and decimal
                            ' separators taken from the current culture.
                            Dim TmpV2 As String = Format(D_R.Item(ColD), "#,###,##0.00")
                            LineaC &= TmpV2.STR_PonEspacios((Anchos(ColD) - 1), True, False) & " "
                        End If

                    Else ' String
                        Dim TmpV As String = D_R.Item(ColD).ToString
                        LineaC &= TmpV.STR_PonEspacios(Anchos(ColD), False, True)
                    End If
                Next
                StrP.DibujaTexto("N", Espacios & LineaC, FuenteV, 0, Nothing, 0)

            Next
            StrP.DibujaTexto("N", " ", FuenteV, 0, Nothing, 0)
            StrP.DibujaTexto("N", " ", FuenteV, 0, Nothing, 0)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try


    End Function


    ''' <summary>
    ''' Device 0 prints with the saved _PSettings, 1 opens a preview, and 2 sends output to the text
    ''' editor. Only devices 0 and 1 set an indent of 7; for 2, Tabulacion stays 0. Both grids must
    ''' already exist or the method stops with a message.
    ''' </summary>
    Private Function Imprimir(Device As Integer) As Boolean
        Try
            If _Grid_MP Is Nothing OrElse _Grid_PT Is Nothing Then
                Util.DarMensaje("Grid no iniciado")
                Return False
            End If

            Dim StrP As New StrPrint.StrPrint
            Cursor.Current = Cursors.WaitCursor
            Dim Tabulacion As Integer
            Select Case Device
                Case 0 ' Impresora
                    StrP.IniciarImpresora(_PSettings)
                    Tabulacion = 7
                Case 1
                    StrP.IniciarVistaPrevia(Nothing)
                    Tabulacion = 7
                Case 2
                    StrP.IniciarStrEditor()
            End Select

            Dim Espacios As String
            If Tabulacion > 0 Then Espacios = Space(Tabulacion) Else Espacios = ""
            Dim FuenteT As New Font("Courier New", 12, FontStyle.Bold)
            Dim FuenteV As New Font("Courier New", 8, FontStyle.Bold)
            StrP.DibujaTexto("N", " ", FuenteT, 0, Nothing, 0)
            ' The range line is printed when either bound parses as a date; the other bound is
            ' shown exactly as typed, even if empty.
            If IsDate(TFechaRec_0.Text) Or IsDate(TFechaRec_1.Text) Then
                StrP.DibujaTexto("N", Espacios & "Fecha de recepción: " & "Desde " & TFechaRec_0.Text & " hasta " & TFechaRec_1.Text, FuenteV, 0, Nothing, 0)
            End If
            If IsDate(TFechaProd_0.Text) Or IsDate(TFechaProd_1.Text) Then
                StrP.DibujaTexto("N", Espacios & "Fecha de producción: " & "Desde " & TFechaProd_0.Text & " hasta " & TFechaProd_1.Text, FuenteV, 0, Nothing, 0)
            End If
            Dim MaxColumnas As Integer = Math.Max(_Grid_MP.GridV.Columns.Count - 1, _Grid_PT.GridV.Columns.Count - 1)
            Dim Anchos1 As Integer() = Grid_CalculaAnchos(_Grid_MP.DS.Tables(0), MaxColumnas)
            Dim Anchos2 As Integer() = Grid_CalculaAnchos(_Grid_PT.DS.Tables(0), MaxColumnas)
            ' The merged width array is as long as the longer of the two. Each position takes the
            ' wider of the MP and PT widths, and uses the MP width where PT has no entry. Example:
            ' {10,8,12} and {6,9} give {10,9,12}, so both tables print in the same columns.
            Dim Anchos(Math.Max(Anchos1.GetUpperBound(0), Anchos2.GetUpperBound(0))) As Integer
            For I As Integer = 0 To Anchos.GetUpperBound(0)
                If Anchos2.GetUpperBound(0) < I Then
                    Anchos(I) = Anchos1(I)
                Else
                    Anchos(I) = Math.Max(Anchos1(I), Anchos2(I))
                End If
            Next

            ' Grouped mode prints one merged table. With TSC_Tipo at index 3 only the MP table
            ' prints, under the general title. Otherwise each visible panel prints under its own
            ' heading.
            If ChAgrupar.Checked Then
                Dim DT As DataTable = AgruparDT(_Grid_MP.DS.Tables(0), _Grid_PT.DS.Tables(0))
                ImprimirDT(StrP, DT, Anchos, "ALMACEN", Tabulacion)
            Else
                If TSC_Tipo.SelectedIndex = 3 Then
                    Dim DT As DataTable = _Grid_MP.DS.Tables(0)
                    ImprimirDT(StrP, DT, Anchos, "ALMACEN", Tabulacion)
                Else
                    If Not SplitC.Panel1Collapsed Then
                        Dim DT As DataTable = _Grid_MP.DS.Tables(0)
                        ImprimirDT(StrP, DT, Anchos, "ALMACEN DE MATERIA PRIMA", Tabulacion)
                    End If
                    If Not SplitC.Panel2Collapsed Then
                        Dim DT As DataTable = _Grid_PT.DS.Tables(0)
                        ImprimirDT(StrP, DT, Anchos, "ALMACEN DE PRODUCTO TERMINADO", Tabulacion)
                    End If
                End If
            End If
            Dim LineaC As String
            ' The totals are read from the on-screen labels, not recomputed from the printed
            ' tables. Each is indented 8 spaces beyond the normal indent and right-aligned in 15
            ' characters.
            LineaC = Space(8) & Espacios & "TOTAL PESO NETO:   " & LPesoNeto.Text.STR_PonEspacios(15, True, False)
            StrP.DibujaTexto("N", LineaC, FuenteV, 0, Nothing, 0)
            LineaC = Space(8) & Espacios & "TOTAL VALOR COSTE: " & LImporteCoste.Text.STR_PonEspacios(15, True, False)
            StrP.DibujaTexto("N", LineaC, FuenteV, 0, Nothing, 0)
            LineaC = Space(8) & Espacios & "TOTAL VALOR VENTA: " & LImporteVenta.Text.STR_PonEspacios(15, True, False)
            StrP.DibujaTexto("N", LineaC, FuenteV, 0, Nothing, 0)


            Dim ResultadoError As String = ""
            ' Nothing is sent to the device until this call. The success message appears only for
            ' the physical printer, and a failure shows the text that IniciaImpresion returned.
            If StrP.IniciaImpresion(ResultadoError) Then
                If Device = 0 Then
                    Util.DarMensaje("Impresión OK")
                End If
                Return True
            Else
                MsgBox("Error imprimiendo" & vbCrLf & ResultadoError)
            End If
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        Finally
            ' Restores the cursor in Finally, so an exception raised while building the output
            ' cannot leave the wait cursor showing.
            Cursor.Current = Cursors.Default
        End Try


    End Function


#End Region

    Private Sub TSB_MP_Elementos_Click(sender As Object, e As EventArgs) Handles TSB_MP_Elementos.Click
        If _Grid_MP IsNot Nothing Then VerDetalleElementos(_Grid_MP, True)
    End Sub


    ''' <summary>
    ''' Always starts from FECHA_ENTRADA IS NULL and adds a location filter when one is typed. When
    ''' FiltrarPorArticuloMarca is set, it adds the typed article, or failing that the selected grid
    ''' codes, and then the brand. It then opens the element list inside the MDI parent, if there is
    ''' one, and passes along both date ranges.
    ''' </summary>
    Private Function VerDetalleElementos(ByRef Grid As XtraGridManager, FiltrarPorArticuloMarca As Boolean) As Boolean
        Try
            Dim Where As String = "FECHA_ENTRADA IS NULL"
            If TUbica.Text <> "" Then Where &= " AND COD_UBICACION=" & _Sesion.Db.SQL.PonComillas(TUbica.Text)
            If FiltrarPorArticuloMarca Then
                If TArticulos.Text <> "" Then
                    Where &= " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(TArticulos.Text)
                Else
                    ' With no article typed, the column-0 codes of the selected rows are joined
                    ' with ';'. Example: A1 and B2 become the single quoted value 'A1;B2',
                    ' compared with =. With nothing selected, no article condition is added.
                    Dim DT_Sel As DataTable = Grid.Seleccion
                    If DT_Sel.Rows.Count > 0 Then
                        Dim TmpV As String = ""
                        For Each DGR As DataRow In DT_Sel.Rows
                            If TmpV <> "" Then TmpV &= ";"
                            TmpV &= DGR.Item(0).ToString
                        Next
                        Where &= " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(TmpV)
                    End If
                End If
                If TMarca.Text <> "" Then Where &= " AND MARCA=" & _Sesion.Db.SQL.PonComillas(TMarca.Text)
            End If

            Dim PMDI As System.Windows.Forms.Form = Nothing
            If MdiParent IsNot Nothing Then PMDI = MdiParent
            Dim Vista As String
            ' Compares by reference: only the MP grid instance gets the AlmacenListaMP view, and
            ' any other grid gets the PT view.
            If Grid Is _Grid_MP Then
                Vista = _ST.Core.ParametroConfiguracion("AlmacenListaMP")
            Else
                Vista = _ST.Core.ParametroConfiguracion("AlmacenListaPT")
            End If
            StrT.Doc.Elementos.PantallaLista(PMDI, FElementosLista.tiposRegistros.Almacen, Where, False, Vista, TFechaRec_0.Text, TFechaRec_1.Text, TFechaProd_0.Text, TFechaProd_1.Text, "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
            Return True

        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Device code 0 sends output to the printer; the next two handlers pass 1 for preview and 2
    ''' for the text editor.
    ''' </summary>
    Private Sub ImpresoraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripMenuItem.Click
        Imprimir(0)
    End Sub

    Private Sub VistaPreviaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VistaPreviaToolStripMenuItem.Click
        Imprimir(1)
    End Sub


    Private Sub EditarDeTextoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarDeTextoToolStripMenuItem.Click
        Imprimir(2)
    End Sub


    Private Sub ConfiguracionImpresoraMenuItem_Click(sender As Object, e As EventArgs) Handles ConfiguracionImpresoraMenuItem.Click
        ' Edits the same _PSettings object that Imprimir passes to the printer on device 0.
        Impresora.Mostrar(_PSettings)
    End Sub

    Private Sub TSB_PT_Elementos_Click(sender As Object, e As EventArgs) Handles TSB_PT_Elementos.Click
        Try
            ' The legacy-tables checkbox is visible only while TST_Tabla is empty. When it is
            ' visible and checked, an external command receives the article, location and brand
            ' filters, and the element list screen is not opened.
            If ChTablasAntiguas.Visible And ChTablasAntiguas.Checked Then
                StrT.Datos.EjecutarScic("/LISTA_PT:EN_ALMACEN:ARTICULO=" & TArticulos.Text & ":UBICA=" & TUbica.Text & ":MARCA=" & TMarca.Text)
                Exit Sub
            End If
            VerDetalleElementos(_Grid_PT, True)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub AsignarPrecioDeCOSTEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AsignarPrecioDeCOSTEToolStripMenuItem.Click
        AsignarPrecioPT(True)
    End Sub


    Private Sub AsignarPrecioMínimoDeVENTAToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AsignarPrecioMínimoDeVENTAToolStripMenuItem1.Click
        AsignarPrecioPT(False)
    End Sub

    Private Sub ChTablasAntiguas_CheckedChanged(sender As Object, e As EventArgs) Handles ChTablasAntiguas.CheckedChanged
        Try
            ' Saves the checkbox state to user settings; any failure here is ignored, so toggling
            ' the box never shows an error.
            My.Settings.Almacen_TablasAntiguas = ChTablasAntiguas.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TST_Tabla_Click(sender As Object, e As EventArgs) Handles TST_Tabla.Click

    End Sub

    Private Sub TST_Tabla_TextChanged(sender As Object, e As EventArgs) Handles TST_Tabla.TextChanged
        Try
            ' The legacy-tables option is offered only while no table name has been typed.
            If TST_Tabla.Text = "" Then
                ChTablasAntiguas.Visible = True
            Else
                ChTablasAntiguas.Visible = False
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub TFechaCalculo_Leave(sender As Object, e As EventArgs) Handles TFechaCalculo.Leave

        Try
            ' An empty field is accepted. Invalid text only triggers a warning; the text stays and
            ' focus still moves on.
            If TFechaCalculo.Text <> "" Then
                If Not IsDate(TFechaCalculo.Text) Then
                    Util.DarMensaje("Fecha incorrecta")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TFechaCalculo_TextChanged(sender As Object, e As EventArgs) Handles TFechaCalculo.TextChanged
        ' The deposit checkbox is hidden whenever a calculation date is present, and shown again
        ' when the field is cleared.
        If TFechaCalculo.Text <> "" Then
            ChDeposito.Visible = False
        Else
            ChDeposito.Visible = True
        End If

    End Sub

    Private Sub TSB_MP_Detalle_Click(sender As Object, e As EventArgs) Handles TSB_MP_Detalle.Click
        Try
            ' Passing False limits the filter to the location and the date ranges, ignoring
            ' article, grid selection and brand.
            If _Grid_MP IsNot Nothing Then VerDetalleElementos(_Grid_MP, False)
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub TSB_PT_Detalle_Click(sender As Object, e As EventArgs) Handles TSB_PT_Detalle.Click
        If _Grid_PT IsNot Nothing Then VerDetalleElementos(_Grid_PT, False)
    End Sub

    Private Sub ImportarRegistrosSGIMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarRegistrosSGIMenuItem.Click
        Try
            ' Prefills 99999 as the record count; the text the user confirms is converted to an
            ' integer and passed to the import.
            Dim NReg As String = "99999"
            If Util.StrInputBox("Nº de registros a importar", NReg, True, False, "", False, False, True, False) Then
                Me.Cursor = Cursors.WaitCursor
                With _ST.Core.SGI
                    Dim B As Boolean = False
                    Dim N1 As Integer = 0
                    Dim N2 As Integer = 0
                    Dim C As String = ""
                    ' The completion message appears only when the import reports success; the
                    ' values passed by reference are not read afterwards.
                    If .ImportarMovimientosAlmacen(B, N1, N2, C, NReg.A_Integer) Then
                        Me.Cursor = Cursors.Default
                        MsgBox("Proceso finalizado")
                    End If
                End With
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Util.MostrarError(ex, "")
        Finally
            ' The cursor is restored here in every case, including a cancelled prompt.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub MapaMenuItem_Click(sender As Object, e As EventArgs) Handles MapaMenuItem.Click
        Try
            Dim Ubica As String = TUbica.Text
            ' Strips the % wildcards from the location filter before offering it as the starting
            ' value for the map.
            Ubica = Ubica.Replace("%", "")
            If Util.StrInputBox("Ubicación:", Ubica, False, False, "", False, False, False, False) Then
                _ST.Core.Empresa.Ubicaciones.WinPantallaMapa(Ubica)
            End If
        Catch ex As Exception
            Util.MostrarError(ex, "")
        End Try
    End Sub
End Class
End Namespace
