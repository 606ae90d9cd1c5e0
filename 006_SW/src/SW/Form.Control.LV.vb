' Helpers for WinForms lists and grids. RellenaLV fills a details list from a DataTable and tags
' each data item with its DataRow. It marks the columns it creates with "RellenaLV" and the totals
' item with "TOTAL", markers that a later refill and SeleccionId check. The other shared members
' work on what a list shows: tabbed-text copies, printing through Impresora.ImprimirTabla,
' searching, sorting with a column comparer, moving items, and saving or restoring column order
' and width in one file per name. __DataGr copies and prints a DataGridView using its visible
' columns in display order.
Imports System.IO
Imports System.Text
Imports WF = System.Windows.Forms

Namespace SW.Form
    Partial Public Class Control
        ''' <summary>
        ''' List views in details mode: filling from a table with formats and totals, the chosen
        ''' item's id (first column), copying, printing, searching, sorting and column layouts.
        ''' </summary>
        Public Class LV
            ''' <summary>How a column is shown: its format, width, and whether the totals row sums it or averages it.</summary>
            Public Structure PropiedadesColumnas
                ''' <summary>
                ''' Columna is the index of the table column these settings apply to; when two
                ''' entries share it, RellenaLV keeps the later one.
                ''' </summary>
                Dim Columna As Integer
                Dim Formato As String
                Dim Sumar As Boolean
                ''' <summary>
                ''' A width of 0 or less leaves the column to be measured when RellenaLV adjusts
                ''' widths.
                ''' </summary>
                Dim Ancho As Integer
                Dim CalcularMedia As Boolean
                ''' <summary>With CalcularMedia the totals row holds this column's average weighted by column MediaColumnaNumerador (a price weighted by kilos), or the plain average when it is 0.</summary>
                Dim MediaColumnaNumerador As Integer
            End Structure

            ''' <summary>
            ''' Fills the list with the rows of the table (one column per table column, the first
            ''' holding the id), emptied first unless agregar; with limpiar the columns laid out here
            ''' from an earlier table are laid out anew from this one, while the list's own columns
            ''' stay (each data row gets a cell per column). Columns described in columnas take their
            ''' format and width; when any of them sums or averages, a blank separator row and a last
            ''' row "TOTAL" holding those results close the list. Returns the number of data rows.
            ''' </summary>
            Public Shared Function RellenaLV(lv As WF.ListView, datos As DataTable, Optional columnas As PropiedadesColumnas() = Nothing,
                                             Optional limpiar As Boolean = True, Optional anchoMinimo As Integer = 0,
                                             Optional ajustarAnchos As Boolean = True, Optional agregar As Boolean = False) As Integer
                ' A null list gives 0 untouched; past this point BeginUpdate is paired with
                ' EndUpdate in Finally, so the list redraws even after an early return or an
                ' exception.
                If lv Is Nothing Then Return 0
                lv.BeginUpdate()
                Try
                    If Not agregar Then lv.Items.Clear()
                    ' Only the first column's tag is checked: the columns are cleared only when
                    ' that one was made here, and appending never clears them.
                    If limpiar AndAlso Not agregar AndAlso lv.Columns.Count > 0 AndAlso Equals(lv.Columns(0).Tag, "RellenaLV") Then lv.Columns.Clear()
                    ' A null table still empties the items (and any columns made here) before
                    ' returning 0.
                    If datos Is Nothing Then Return 0
                    lv.View = WF.View.Details
                    lv.FullRowSelect = True
                    ' Columns are made only when the list has none; otherwise table column i
                    ' simply fills list column i, whatever their names.
                    If lv.Columns.Count = 0 Then
                        For Each c As DataColumn In datos.Columns
                            Dim h = lv.Columns.Add(c.ColumnName, c.Caption)
                            h.Tag = "RellenaLV"
                            If SL.Datos.__Tipos.__EsNumerico(c.DataType) Then h.TextAlign = WF.HorizontalAlignment.Right
                        Next
                    End If
                    Dim props As New Dictionary(Of Integer, PropiedadesColumnas)
                    If columnas IsNot Nothing Then
                        For Each p In columnas
                            ' Settings are keyed by column index so each cell finds its format in
                            ' one lookup.
                            props(p.Columna) = p
                        Next
                    End If
                    ' Per column, sumas adds up the values and ponderadas adds up value × weight,
                    ' where the weight is read from the column MediaColumnaNumerador.
                    Dim sumas(datos.Columns.Count - 1) As Double
                    Dim ponderadas(datos.Columns.Count - 1) As Double
                    Dim hayTotales = props.Values.Any(Function(p) p.Sumar OrElse p.CalcularMedia)
                    For Each r As DataRow In datos.Rows
                        Dim it As WF.ListViewItem = Nothing
                        For i As Integer = 0 To datos.Columns.Count - 1
                            Dim v = r(i)
                            Dim p As PropiedadesColumnas = Nothing
                            Dim tieneP = props.TryGetValue(i, p)
                            Dim s As String = FormatearValor(v, If(tieneP, p.Formato, ""))
                            ' Only columns that sum or average are accumulated. For example,
                            ' prices (2, 4) in column 3 weighted by kilos (10, 30) in column 2
                            ' give sumas(3) = 6 and ponderadas(3) = 2·10 + 4·30 = 140.
                            If tieneP AndAlso (p.Sumar OrElse p.CalcularMedia) Then
                                sumas(i) += StrExtensiones.A_Double_O(v)
                                ' The weight column must lie between 1 and the last column, so 0
                                ' means a plain average and column 0 cannot be a weight.
                                If p.CalcularMedia AndAlso p.MediaColumnaNumerador > 0 AndAlso p.MediaColumnaNumerador < datos.Columns.Count Then
                                    ponderadas(i) += StrExtensiones.A_Double_O(v) * StrExtensiones.A_Double_O(r(p.MediaColumnaNumerador))
                                End If
                            End If
                            ' The first value becomes the item's text (column 0) and every later
                            ' one a subitem.
                            If it Is Nothing Then
                                it = New WF.ListViewItem(s)
                            Else
                                it.SubItems.Add(s)
                            End If
                        Next
                        If it IsNot Nothing Then
                            ' Cells are padded up to the list's column count, so a list that has
                            ' more columns than the table still gets a cell for each.
                            Do While it.SubItems.Count < lv.Columns.Count
                                it.SubItems.Add("")
                            Loop
                            it.Tag = r
                            lv.Items.Add(it)
                        End If
                    Next
                    ' The totals appear only when some column sums or averages and the table has
                    ' rows; a blank row separates them from the data.
                    If hayTotales AndAlso datos.Rows.Count > 0 Then
                        lv.Items.Add(New WF.ListViewItem(Enumerable.Repeat("", lv.Columns.Count).ToArray))
                        Dim tot As New WF.ListViewItem("TOTAL")
                        ' The loop starts at 1 because column 0 holds the "TOTAL" label, so a
                        ' total set on column 0 is never shown.
                        For i As Integer = 1 To datos.Columns.Count - 1
                            Dim p As PropiedadesColumnas = Nothing
                            Dim s As String = ""
                            If props.TryGetValue(i, p) Then
                                If p.CalcularMedia Then
                                    Dim ponderada = p.MediaColumnaNumerador > 0 AndAlso p.MediaColumnaNumerador < sumas.Length
                                    ' A weighted average divides by sumas of the weight column,
                                    ' which is filled only when that column itself sums or
                                    ' averages; a plain one divides by the row count. In the
                                    ' example above, 140 / 40 = 3.5 weighted and 6 / 2 = 3 plain,
                                    ' and a zero divisor leaves the cell blank.
                                    Dim den = If(ponderada, sumas(p.MediaColumnaNumerador), datos.Rows.Count)
                                    s = If(den = 0, "", FormatearValor(If(ponderada, ponderadas(i), sumas(i)) / den, p.Formato))
                                ElseIf p.Sumar Then
                                    s = FormatearValor(sumas(i), p.Formato)
                                End If
                            End If
                            tot.SubItems.Add(s)
                        Next
                        tot.Font = New Font(lv.Font, FontStyle.Bold)
                        ' Lookups such as SeleccionId skip the totals item by this tag.
                        tot.Tag = "TOTAL"
                        lv.Items.Add(tot)
                    End If
                    If ajustarAnchos Then
                        For i As Integer = 0 To lv.Columns.Count - 1
                            Dim p As PropiedadesColumnas = Nothing
                            ' A width given in the settings wins; otherwise the column is measured
                            ' from its title and every cell.
                            If props.TryGetValue(i, p) AndAlso p.Ancho > 0 Then
                                lv.Columns(i).Width = p.Ancho
                            Else
                                ' Measured here: ListView.AutoResizeColumn gives 0 under Mono, and Mono draws no
                                ' rows at all when a column is thousands of pixels wide (capped at 1000).
                                Dim ancho = WF.TextRenderer.MeasureText(lv.Columns(i).Text, lv.Font).Width
                                For Each it As WF.ListViewItem In lv.Items
                                    ' Each cell is measured in its item's font, so the bold totals
                                    ' are measured bold.
                                    If i < it.SubItems.Count Then ancho = Math.Max(ancho, WF.TextRenderer.MeasureText(it.SubItems(i).Text, If(it.Font, lv.Font)).Width)
                                Next
                                ' 12 pixels of padding are added, the total is capped at 1000 and
                                ' then raised to anchoMinimo: widest text 80 gives 92, or 120 when
                                ' anchoMinimo is 120, and anchoMinimo can exceed the cap.
                                lv.Columns(i).Width = Math.Max(Math.Min(ancho + 12, 1000), anchoMinimo)
                            End If
                        Next
                    End If
                    ' Only data rows are counted, not the separator or the totals.
                    Return datos.Rows.Count
                Finally
                    lv.EndUpdate()
                End Try
            End Function

            Friend Shared Function FormatearValor(v As Object, formato As String) As String
                ' Null and DBNull show as "". Without a format, a date shows with its time ("G")
                ' only when it has one and as a short date ("d") otherwise, and other values use
                ' ToString. With a format, the format applies only to IFormattable values, in the
                ' current culture because the provider is Nothing.
                If v Is Nothing OrElse v Is DBNull.Value Then Return ""
                If String.IsNullOrEmpty(formato) Then
                    If TypeOf v Is Date Then
                        Dim d = CDate(v)
                        Return If(SL.Datos.Fecha.TieneHora(d), d.ToString("G"), d.ToString("d"))
                    End If
                    Return v.ToString
                End If
                If TypeOf v Is IFormattable Then Return CType(v, IFormattable).ToString(formato, Nothing)
                Return v.ToString
            End Function

            ''' <summary>
            ''' Text of the first column of the chosen item (the id). "" when none is chosen; with
            ''' avisar the user is told to choose one.
            ''' </summary>
            Public Shared Function SeleccionId(lv As WF.ListView, Optional avisar As Boolean = True) As String
                ' Only the first selected item counts, and choosing the totals item is treated as
                ' choosing nothing.
                If lv Is Nothing OrElse lv.SelectedItems.Count = 0 OrElse Equals(lv.SelectedItems(0).Tag, "TOTAL") Then
                    If avisar Then Util.DarMensaje("Seleccione un elemento de la lista")
                    Return ""
                End If
                Return lv.SelectedItems(0).Text
            End Function

            Public Shared Sub SeleccionarTodo(lv As WF.ListView)
                For Each it As WF.ListViewItem In lv.Items
                    it.Selected = True
                Next
            End Sub

            ''' <summary>The chosen items (all when todas and none is chosen) as a table with the list's columns.</summary>
            Public Shared Function Seleccion(lv As WF.ListView, Optional todasSiNinguna As Boolean = False) As DataTable
                ' All values come back as text taken from the cells.
                Dim items As IEnumerable(Of WF.ListViewItem) = lv.SelectedItems.Cast(Of WF.ListViewItem)
                If Not items.Any Then
                    If Not todasSiNinguna Then Return Nothing
                    items = lv.Items.Cast(Of WF.ListViewItem)
                End If
                If Not items.Any Then Return Nothing
                Dim dt As New DataTable("Seleccion")
                For Each c As WF.ColumnHeader In lv.Columns
                    ' Columns take the list column's name, or "Col" plus its index when the name
                    ' is empty or already used: two columns named "Id" give "Id" and "Col1".
                    Dim col = dt.Columns.Add(If(c.Name <> "" AndAlso Not dt.Columns.Contains(c.Name), c.Name, "Col" & c.Index))
                    col.Caption = c.Text
                Next
                For Each it In items
                    Dim r = dt.NewRow
                    ' Cells beyond the table's columns are dropped, and cells an item lacks stay
                    ' DBNull.
                    For i As Integer = 0 To Math.Min(it.SubItems.Count, dt.Columns.Count) - 1
                        r(i) = it.SubItems(i).Text
                    Next
                    dt.Rows.Add(r)
                Next
                Return dt
            End Function

            Private Shared Function TextoLista(lv As WF.ListView, incluirTitulos As Boolean, soloSeleccion As Boolean) As String
                Dim sb As New StringBuilder
                If incluirTitulos Then
                    sb.AppendLine(String.Join(vbTab, lv.Columns.Cast(Of WF.ColumnHeader).Select(Function(c) c.Text)))
                End If
                ' Each item becomes one tab-separated line of all its cells, in column order
                ' rather than display order.
                Dim items = If(soloSeleccion, lv.SelectedItems.Cast(Of WF.ListViewItem), lv.Items.Cast(Of WF.ListViewItem))
                For Each it In items
                    sb.AppendLine(String.Join(vbTab, it.SubItems.Cast(Of WF.ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))
                Next
                Return sb.ToString
            End Function

            ''' <summary>Copies the list (with its titles, all items or the chosen ones) to the clipboard as tab-separated text.</summary>
            Public Shared Function Copiar(lv As WF.ListView, Optional incluirTitulos As Boolean = True, Optional soloSeleccion As Boolean = False) As Boolean
                If lv Is Nothing Then Return False
                Return Sistema.CopiarTexto(TextoLista(lv, incluirTitulos, soloSeleccion))
            End Function

            ''' <summary>A right click on the list offers "Copiar" (the whole list) and "Copiar selección".</summary>
            Public Shared Sub Evento_MouseDown_PopUpMenuCopiar(lv As WF.ListView)
                Dim m As New WF.ContextMenuStrip
                ' The handlers capture lv, so the menu always copies the list it was made for.
                m.Items.Add("Copiar", Nothing, Sub(s, e) Copiar(lv, True, False))
                m.Items.Add("Copiar selección", Nothing, Sub(s, e) Copiar(lv, True, True))
                lv.ContextMenuStrip = m
            End Sub

            ''' <summary>Prints the list as a table with title, subtitle and footer, after a preview.</summary>
            Public Shared Function Imprimir(lv As WF.ListView, Optional titulo As String = "", Optional subtitulo As String = "", Optional pie As String = "", Optional fuente As Font = Nothing) As Boolean
                Try
                    If lv Is Nothing Then Return False
                    Dim filas As New List(Of String())
                    ' The first row holds the titles, and the current on-screen widths are passed
                    ' along, so the printout follows the screen's column proportions.
                    filas.Add(lv.Columns.Cast(Of WF.ColumnHeader).Select(Function(c) c.Text).ToArray)
                    For Each it As WF.ListViewItem In lv.Items
                        filas.Add(it.SubItems.Cast(Of WF.ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray)
                    Next
                    Dim anchos = lv.Columns.Cast(Of WF.ColumnHeader).Select(Function(c) c.Width).ToArray
                    Return Impresora.ImprimirTabla(filas, anchos, titulo, subtitulo, pie, If(fuente, lv.Font))
                Catch ex As Exception
                    Util.MostrarError(ex)
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Shared by every list, so F3 in one list repeats the text last searched in any list.
            ''' </summary>
            Private Shared _ultimaBusqueda As String = ""

            ''' <summary>
            ''' Finds an item holding texto in any column (asked when empty) and selects it; with
            ''' siguiente the search goes on after the chosen item.
            ''' </summary>
            Public Shared Function BuscarTexto(lv As WF.ListView, Optional siguiente As Boolean = False, Optional texto As String = "") As Boolean
                If lv Is Nothing Then Return False
                ' With an empty texto and a previous search, siguiente reuses that text without
                ' asking. Otherwise the user is asked, with the previous text offered, and nothing
                ' happens when the question is cancelled or left empty.
                If texto = "" Then
                    If siguiente AndAlso _ultimaBusqueda <> "" Then
                        texto = _ultimaBusqueda
                    Else
                        texto = _ultimaBusqueda
                        If Not Util.StrInputBox("Texto a buscar", texto) OrElse texto = "" Then Return False
                    End If
                End If
                _ultimaBusqueda = texto
                ' With siguiente the search starts after the first selected item (selected index 4
                ' starts at 5), and it does not wrap, so reaching the end reports the text as not
                ' found.
                Dim desde As Integer = If(siguiente AndAlso lv.SelectedIndices.Count > 0, lv.SelectedIndices(0) + 1, 0)
                For i As Integer = desde To lv.Items.Count - 1
                    Dim it = lv.Items(i)
                    ' A case-insensitive substring match in any cell, in the current culture.
                    If it.SubItems.Cast(Of WF.ListViewItem.ListViewSubItem).Any(Function(s) s.Text.IndexOf(texto, StringComparison.CurrentCultureIgnoreCase) >= 0) Then
                        ' The old selection is cleared so that only the found item is selected.
                        lv.SelectedItems.Clear()
                        it.Selected = True
                        it.Focused = True
                        it.EnsureVisible()
                        Return True
                    End If
                Next
                Util.DarMensaje("No encontrado: " & texto)
                Return False
            End Function

            ''' <summary>Sorts by the column (numbers and dates by value); a second click on it reverses the order.</summary>
            Public Shared Sub Ordenar(lv As WF.ListView, columna As Integer, Optional descendente As Boolean = False, Optional tipo As String = "")
                Dim previo = TryCast(lv.ListViewItemSorter, Comparador)
                ' A click on the column already sorted reverses its order and ignores descendente;
                ' a new column uses descendente as given.
                If previo IsNot Nothing AndAlso previo.Columna = columna Then descendente = Not previo.Descendente
                lv.ListViewItemSorter = New Comparador With {.Columna = columna, .Descendente = descendente}
                lv.Sort()
            End Sub

            Private Class Comparador
                Implements IComparer
                Public Columna As Integer
                Public Descendente As Boolean
                Public Function Compare(x As Object, y As Object) As Integer Implements IComparer.Compare
                    Dim a = Texto(CType(x, WF.ListViewItem)), b = Texto(CType(y, WF.ListViewItem))
                    Dim r As Integer
                    Dim da As Double, db As Double
                    ' When both texts are numbers they compare by value, when both are dates by
                    ' date, and otherwise as text ignoring case, so "10" sorts after "9" rather
                    ' than before it; the parsing uses the current culture.
                    If Double.TryParse(a, da) AndAlso Double.TryParse(b, db) Then
                        r = da.CompareTo(db)
                    ElseIf IsDate(a) AndAlso IsDate(b) Then
                        r = CDate(a).CompareTo(CDate(b))
                    Else
                        r = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
                    End If
                    Return If(Descendente, -r, r)
                End Function
                Private Function Texto(it As WF.ListViewItem) As String
                    ' A missing cell sorts as "".
                    Return If(Columna < it.SubItems.Count, it.SubItems(Columna).Text, "")
                End Function
            End Class

            ''' <summary>Moves the item at indice one place up ("S", subir) or down ("B", bajar).</summary>
            Public Shared Function MoverElemento(lv As WF.ListView, indice As Integer, direccion As String) As Boolean
                ' Any direction starting with "S", in either case, moves up and anything else
                ' moves down; index 0 with "S" gives -1 and returns False.
                Dim nuevo = If(direccion.ToUpper.StartsWith("S"), indice - 1, indice + 1)
                If indice < 0 OrElse indice >= lv.Items.Count OrElse nuevo < 0 OrElse nuevo >= lv.Items.Count Then Return False
                Dim it = lv.Items(indice)
                lv.Items.RemoveAt(indice)
                lv.Items.Insert(nuevo, it)
                it.Selected = True
                it.EnsureVisible()
                Return True
            End Function

            Private Shared Function ArchivoLayout(nombre As String, carpeta As String) As String
                ' The default folder is "Layouts" under the user's data folder, created when
                ' missing, and each name gets its own file "LV_<nombre>.txt".
                If carpeta = "" Then carpeta = Path.Combine(SL.Sistema.Carpeta.datosUsuario(), "Layouts")
                If Not Directory.Exists(carpeta) Then Directory.CreateDirectory(carpeta)
                Return Path.Combine(carpeta, "LV_" & nombre & ".txt")
            End Function

            ''' <summary>Saves the order and width of the columns under nombre.</summary>
            Public Shared Function LayoutGuardar(lv As WF.ListView, nombre As String, Optional carpeta As String = "") As Boolean
                Try
                    ' One line per column, "index;display position;width": "2;0;150" shows column
                    ' 2 first at 150 pixels.
                    Dim l = lv.Columns.Cast(Of WF.ColumnHeader).Select(Function(c) c.Index & ";" & c.DisplayIndex & ";" & c.Width)
                    File.WriteAllLines(ArchivoLayout(nombre, carpeta), l)
                    Return True
                Catch ex As Exception
                    ' Any error simply gives False, with no message.
                    Return False
                End Try
            End Function

            ''' <summary>Restores what LayoutGuardar saved; False when nothing was saved.</summary>
            Public Shared Function LayoutLeer(lv As WF.ListView, nombre As String, Optional carpeta As String = "") As Boolean
                Try
                    Dim a = ArchivoLayout(nombre, carpeta)
                    If Not File.Exists(a) Then Return False
                    For Each linea In File.ReadAllLines(a)
                        Dim p = linea.Split(";"c)
                        ' Short lines and columns the list no longer has are skipped, and the
                        ' position is clamped to the last one. A non-numeric field throws into the
                        ' catch and gives False, with any earlier lines already applied.
                        If p.Length < 3 Then Continue For
                        Dim i = CInt(p(0))
                        If i >= lv.Columns.Count Then Continue For
                        lv.Columns(i).DisplayIndex = Math.Min(CInt(p(1)), lv.Columns.Count - 1)
                        lv.Columns(i).Width = CInt(p(2))
                    Next
                    Return True
                Catch ex As Exception
                    Return False
                End Try
            End Function
        End Class

        ''' <summary>A data grid with a print of its rows.</summary>
        Public Class __DataGr
            ''' <summary>
            ''' The grid passed to the constructor, used by both the copy and the print.
            ''' </summary>
            Public ReadOnly Property Grid As WF.DataGridView

            Public Sub New(grid As WF.DataGridView)
                Me.Grid = grid
            End Sub

            ''' <summary>Copies the grid as tab-separated text (with titles unless sinTitulos; only the chosen rows with soloSeleccion).</summary>
            Public Function CopiarListado(Optional sinTitulos As Boolean = False, Optional soloSeleccion As Boolean = False) As Boolean
                If Grid Is Nothing Then Return False
                ' Only visible columns, in display order, with each cell's formatted value, so the
                ' text matches the screen; the new-row placeholder is skipped.
                Dim cols = Grid.Columns.Cast(Of WF.DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
                Dim sb As New StringBuilder
                If Not sinTitulos Then sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) c.HeaderText)))
                For Each r As WF.DataGridViewRow In Grid.Rows
                    If r.IsNewRow OrElse (soloSeleccion AndAlso Not r.Selected) Then Continue For
                    sb.AppendLine(String.Join(vbTab, cols.Select(Function(c) Convert.ToString(r.Cells(c.Index).FormattedValue))))
                Next
                Return Sistema.CopiarTexto(sb.ToString)
            End Function

            Public Function Imprimir(Optional titulo As String = "", Optional subtitulo As String = "", Optional pie As String = "", Optional fuente As Font = Nothing) As Boolean
                If Grid Is Nothing Then Return False
                ' Uses the same columns as the copy and prints every row except the new-row
                ' placeholder, whatever is selected, with the grid's column widths.
                Dim cols = Grid.Columns.Cast(Of WF.DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
                Dim filas As New List(Of String())
                filas.Add(cols.Select(Function(c) c.HeaderText).ToArray)
                For Each r As WF.DataGridViewRow In Grid.Rows
                    If r.IsNewRow Then Continue For
                    filas.Add(cols.Select(Function(c) Convert.ToString(r.Cells(c.Index).FormattedValue)).ToArray)
                Next
                Return Impresora.ImprimirTabla(filas, cols.Select(Function(c) c.Width).ToArray, titulo, subtitulo, pie, If(fuente, Grid.Font))
            End Function
        End Class
    End Class
End Namespace
