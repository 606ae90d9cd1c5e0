' Wraps one DevExpress GridControl and handles what it shows: binding a DataSet, DataTable, SQL
' result or filtered view, display formats, format rules from UT_ReglasGrid, per-list layout
' files, copy, paste, printing and export, plus a mode where only chosen columns are editable and
' changed cells turn red. The constructor stores the grid and database object, loads formats and
' attaches view handlers, and a RellenaLista overload then binds data. Full setup runs on the
' first fill of a list or when TipoLista or CodigoLista change, and the old list's layout is saved
' before switching. The Shared MostrarGrid_ functions open FGridLista windows for listing, picking
' or editing rows.
Imports System.Globalization
Imports System.IO
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports SL.Datos.__Tipos
Imports DevExpress.XtraGrid.Menu
Imports StrExtensiones

''' <summary>
''' State is kept between calls. _HayLista and the previous list identifiers decide whether a refill
''' is a plain rebind or a full rebuild. GridV always reads the grid's DefaultView, so Grid must be
''' set before any member touches the view.
''' </summary>
Public Class XtraGridManager
    Public Property Grid As GridControl
    ''' <summary>
    ''' Only the first letter of each name reaches the formats table through PonFormato. N, F and P
    ''' are understood by AplicaFormatos, while SinDefinir gives S, which matches no case and is
    ''' ignored.
    ''' </summary>
    Public Enum TiposFormatos
        SinDefinir
        Numerico
        Fecha
        Personalizado
    End Enum
    ''' <summary>
    ''' Together with CodigoLista it identifies the list: it selects the layout file, the
    ''' UT_ReglasGrid rows and the print template names. An empty value means no layout file is read
    ''' or written and no format rules are loaded.
    ''' </summary>
    Public Property TipoLista As String
    ''' <summary>
    ''' Identifiers of the list currently bound. They are compared on each RellenaLista to detect a
    ''' switch to another list, and VaciarLista uses them to save the outgoing layout under the
    ''' right file name.
    ''' </summary>
    Private Property _TipoListaAnterior As String
    Public Property CodigoLista As String
    Private Property _CodigoListaAnterior As String
    ''' <summary>
    ''' True once a list has been bound and set up. While it stays True a refill skips check
    ''' filters, formats, rules and layout; VaciarLista clears it after saving the layout.
    ''' </summary>
    Private Property _HayLista As Boolean
    ''' <summary>
    ''' Rows are read by position as column field name, type code and format string. AplicaFormatos
    ''' applies them after the numeric defaults, so they take precedence.
    ''' </summary>
    Public Property Formatos As DataTable 'tablero de formatos
    ''' <summary>
    ''' 20220705. Para los filtros de texto, en cada columna. En lugar de poner una caja de texto aparecerá un check de cada posible valor
    ''' </summary>
    ''' <returns></returns>
    Public Property ColocarFiltrosTipoCheck As Boolean = False
    ''' <summary>
    ''' 20230130: para asignar un formato numérico por defecto (con 2 decimales) a las columnas de tipo numérico (para que las sumas se vean bien)
    ''' </summary>
    ''' <returns></returns>
    Public Property AsignarFormatoNumericoPorDefecto As Boolean = True
    ''' <summary>
    ''' 20230130: si el grid tiene X columnas o más, desactiva el auto-ajuste automáticamente al cargar
    ''' </summary>
    ''' <returns></returns>
    Public Property NumeroColumnasQuitarAutoajustar As Integer = 8
    ''' <summary>
    ''' Both are .NET custom numeric formats. With FormatoDefectoDecimales a Decimal 1234.5 shows as
    ''' 1,234.50, the group and decimal marks being replaced by the current culture's symbols;
    ''' FormatoDefectoEnteros shows 0 as 0 because of the final zero placeholder.
    ''' </summary>
    Public Property FormatoDefectoEnteros As String = "#,###,###,##0"
    Public Property FormatoDefectoDecimales As String = "#,###,###,##0.00"
    ''' <summary>
    ''' Ruta donde guardar los layouts del grid. Por defecto, la carpeta del usuario
    ''' </summary>
    ''' <returns></returns>
    Public Property CarpetaLayouts As String = "{UserProgramData}"
    ''' <summary>
    ''' When empty, GeneraParametrosSnap takes the language from the current UI culture. Only the
    ''' value "en" selects the English parameter names.
    ''' </summary>
    Public Property IdiomaParametrosSnap As String
    'Variables
    Private _db As SW.__DB
    ''' <summary>
    ''' Current data set. It is set by the RellenaLista overloads and read by DimeDT, saving, XML
    ''' export and the pivot menu item.
    ''' </summary>
    Public Property DS As DataSet
    ''' <summary>
    ''' Passed to _db.DataSet on an SQL fill and to _db.DataSetAplicarCambios when saving.
    ''' </summary>
    Private _AdaptadorDatos As IDbDataAdapter
    ''' <summary>
    ''' A DataView RowFilter expression. When it is non-empty, RellenaLista binds a DataView over
    ''' DimeDT instead of the table, so rows are hidden rather than removed; for example "Activo =
    ''' 1" shows only those rows while DS stays complete.
    ''' </summary>
    Public Property Filtro As String
    ''' <summary>
    ''' Applied on every fill through CambiarColorFondoSeleccion. Color.Black is the value that
    ''' switches the custom selection painting off.
    ''' </summary>
    Public Property SelectionBackColor As System.Drawing.Color = System.Drawing.Color.FromKnownColor(KnownColor.Highlight)
    ''' <summary>
    ''' Empty means the first table of DS. A name not present in DS makes DimeDT return Nothing.
    ''' </summary>
    Public Property Tabla As String 'tabla de DS sobre la que mostrar datos
    ''' <summary>
    ''' Last exception caught by a RellenaLista overload, kept for callers that only receive the
    ''' False result.
    ''' </summary>
    Public Property ErrorEx As Exception

#Region "---- Selección de filas y pintarlas de otro color, multi-columnas"
    ''' <summary>
    ''' Field names of the columns unlocked for editing, in the order given. A field's position in
    ''' this array is the second index of _MEC_cambiosCeldas.
    ''' </summary>
    Private _MEC_columnasEdicion() As String
    ''' <summary>
    ''' Changed-cell flags. The first index is the data source row index and the second is the
    ''' position in _MEC_columnasEdicion; the array is Nothing outside edit mode.
    ''' </summary>
    Private _MEC_cambiosCeldas(,) As Boolean

    ''' <summary>
    ''' Count of editable columns, 0 when none are set. GetUpperBound(0)+1 gives 3 for a
    ''' three-element array.
    ''' </summary>
    Public ReadOnly Property MEC_NumeroColumnasEdicion As Integer
        Get
            Return If(_MEC_columnasEdicion Is Nothing, 0, _MEC_columnasEdicion.GetUpperBound(0) + 1)
        End Get
    End Property
    ''' <summary>
    ''' Default indexer over the editable field names. An index outside 0 to
    ''' MEC_NumeroColumnasEdicion-1 throws, and so does any index while no edit mode is active.
    ''' </summary>
    Default Public ReadOnly Property MEC_ColumnasEdicion(indice As Integer) As String
        Get
            Return _MEC_columnasEdicion(indice)
        End Get
    End Property
    ''' <summary>
    ''' Takes the column's AbsoluteIndex to the integer overload, which turns it back into a field
    ''' name before looking up the flag.
    ''' </summary>
    ReadOnly Property MEC_CeldaCambiada(rowHandle As Integer, columna As DevExpress.XtraGrid.Columns.GridColumn) As Boolean
        Get
            Return MEC_CeldaCambiada(rowHandle, columna.AbsoluteIndex)
        End Get
    End Property
    ReadOnly Property MEC_CeldaCambiada(rowHandle As Integer, indiceAbsolutoColumna As Integer) As Boolean
        Get
            ' A column outside the editable list has no flag slot, so it reports unchanged instead
            ' of indexing the array.
            Dim indice As Integer = MEC_DimeIndiceColumnaCambios(indiceAbsolutoColumna)
            If indice < 0 Then Return False
            ' Flags are kept by the record's place in the data source, so they stay with their record
            ' when the grid is sorted or filtered. The array is sized once when editing starts.
            Return _MEC_cambiosCeldas(GridV.GetDataSourceRowIndex(rowHandle), indice)
        End Get
    End Property
    ''' <summary>
    ''' Field-name overload. The name is matched without regard to case, so "precio" finds an
    ''' editable "Precio".
    ''' </summary>
    ReadOnly Property MEC_CeldaCambiada(rowHandle As Integer, campo As String) As Boolean
        Get
            Dim indice As Integer = MEC_DimeIndiceColumnaCambios(campo)
            If indice < 0 Then Return False
            Return _MEC_cambiosCeldas(GridV.GetDataSourceRowIndex(rowHandle), indice)
        End Get
    End Property
    ''' <summary>
    ''' Attached to CellValueChanged only while edit mode is on, and marks the edited cell for the
    ''' style handler. Changes in columns outside the editable list get index -1 and are ignored.
    ''' Errors are swallowed, so a failed mark never interrupts the edit.
    ''' </summary>
    Private Sub MEC_GridView_CellValueChanged_ModoEdicionColumnas(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs)
        Try
            Dim indice As Integer = MEC_DimeIndiceColumnaCambios(e.Column.AbsoluteIndex)
            If indice >= 0 Then
                _MEC_cambiosCeldas(GridV.GetDataSourceRowIndex(e.RowHandle), indice) = True
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Paints the text of each flagged cell red while edit mode is on. It runs for every cell
    ''' drawn, so it only reads the flags and never changes them.
    ''' </summary>
    Private Sub MEC_gridView_RowCellStyle_CeldaCambiada(sender As System.Object, e As RowCellStyleEventArgs)
        Try
            Dim view As GridView = TryCast(sender, GridView)
            If view Is Nothing Then
                Exit Sub
            End If
            If MEC_CeldaCambiada(e.RowHandle, e.Column) Then
                e.Appearance.ForeColor = Color.Red
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Case-insensitive linear search. With fields {"Precio", "Cantidad"}, "CANTIDAD" returns 1 and
    ''' "Total" returns -1; any name also returns -1 while no edit mode is active.
    ''' </summary>
    Private Function MEC_DimeIndiceColumnaCambios(campo As String) As Integer
        If _MEC_columnasEdicion Is Nothing Then Return -1
        Dim n As Integer = _MEC_columnasEdicion.GetUpperBound(0)
        For i = 0 To n
            If campo.ToUpper = _MEC_columnasEdicion(i).ToUpper Then Return i
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Converts a position in GridV.Columns to its field name and defers to the name search. The
    ''' position must exist in the collection.
    ''' </summary>
    Private Function MEC_DimeIndiceColumnaCambios(indiceAbsoluto As Integer) As Integer
        Dim columnaActual As String
        columnaActual = GridV.Columns(indiceAbsoluto).FieldName
        Return MEC_DimeIndiceColumnaCambios(columnaActual)
    End Function
    ''' <summary>
    ''' Comma-separated field list kept from MEC_IniciarEdicionColumnas, so
    ''' MEC_FinalizarEdicionColumnas can lock the same columns again.
    ''' </summary>
    Private _MEC_campos As String

    ''' <summary>
    ''' Desbloquea las columnas que se le pasan como parámetro y deja abierta la posibilidad de cambiar el precio de compra. Útil para mostrar el grid, en modo sólo lectura, y a la vez permitir cambiar el precio de compra
    ''' </summary>
    ''' <returns></returns>
    Public Function MEC_IniciarEdicionColumnas(campos As String) As Boolean
        _MEC_campos = campos
        Return MEC_DesbloquearColumnasEdicion(True, _MEC_campos)
    End Function
    ''' <summary>
    ''' Bloquea todas las columnas, sean las que sean. Para cambiar los precios de compra
    ''' </summary>
    ''' <returns></returns>
    Public Function MEC_FinalizarEdicionColumnas() As Boolean
        Return MEC_DesbloquearColumnasEdicion(False, _MEC_campos)
    End Function
    ''' <summary>
    ''' Adds an expression-based rule to GridV.FormatRules. The rule paints the column, or the whole
    ''' row when aplicarEnFilaCompleta is True, with the predefined style nombreEstilo. Rule names
    ''' act as keys: if a rule with that name exists, nothing is added and True is returned, so
    ''' loading again does not stack duplicates.
    ''' </summary>
    Public Function CrearReglaFormato(columna As GridColumn, expresion As String, nombreEstilo As String, nombreRegla As String,
                                      Optional aplicarEnFilaCompleta As Boolean = False, Optional ByVal omitirErrores As Boolean = True) As Boolean
        Try
            'Creación de la regla en FormatRules del grid
            For Each regla As GridFormatRule In GridV.FormatRules
                If regla.Name = nombreRegla Then Return True
            Next
            Dim formatRule As New GridFormatRule
            Dim formatConditionValue As New FormatConditionRuleExpression
            formatRule.Column = columna
            formatRule.ApplyToRow = aplicarEnFilaCompleta
            formatRule.Name = nombreRegla
            formatConditionValue.PredefinedName = nombreEstilo 'Formats
            formatConditionValue.Expression = expresion
            formatRule.Rule = formatConditionValue
            GridV.FormatRules.Add(formatRule)
            Return True
        Catch ex As System.Exception
            ' With omitirErrores the exception is dropped and the function ends without Return,
            ' which gives False. Otherwise the exception is rethrown, wrapped with the rule name.
            If omitirErrores Then

            Else
                Throw New System.Exception("Error aplicando regla " & nombreRegla, ex)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Busca reglas de formato en la tabla UT_ReglasGrid
    ''' </summary>
    ''' <returns></returns>
    Public Function CargarReglasFormatos() As Boolean
        Try
            If _db Is Nothing Then
                Return False
            End If

            If TipoLista = "" Then Return True
            If CodigoLista = "" Then Return True
            'Tabla UT_ReglasGrid, con columnas 
            'TipoLista - Char.50
            'CodLista - Char.50
            'Regla - Char.50
            'Columna - Char.50. Campo de la tabla/vista
            'Expresion - Char.500. Expresión del check
            'Estilo - Char.50. Estilo (Format) de la regla CrearReglaFormato
            'FilaCompleta - Bit
            'MostrarError - Bit
            Dim sSQL As String
            sSQL = "SELECT Regla,Columna,Expresion,Estilo,FilaCompleta,MostrarError FROM UT_ReglasGrid"
            sSQL &= " WHERE TipoLista=" & _db.SQL.PonComillas(TipoLista)
            sSQL &= " AND CodLista=" & _db.SQL.PonComillas(CodigoLista)
            ' A row with Equipo NULL applies on every machine. A row holding a machine name
            ' applies only where My.Computer.Name matches, so rules can differ per workstation.
            sSQL &= " AND (Equipo IS NULL OR Equipo=" & _db.SQL.PonComillas(My.Computer.Name) & ")"

            Dim DT As DataTable
            DT = _db.DataTable(sSQL)
            If DT Is Nothing OrElse DT.Rows.Count = 0 Then Return True

            Dim Regla As String, Columna As String, Expresion As String, Estilo As String
            Dim FilaCompleta As Boolean, MostrarError As Boolean
            For Each DR As DataRow In DT.Rows
                Regla = DR("Regla").ToString
                Columna = DR("Columna").ToString
                Expresion = DR("Expresion").ToString
                Estilo = DR("Estilo").ToString
                ' Extensiones.A_Boolean_O converts the bit columns. MostrarError is inverted
                ' before the call because CrearReglaFormato takes the opposite flag, omitting
                ' errors.
                FilaCompleta = Extensiones.A_Boolean_O(DR("FilaCompleta"))
                MostrarError = Extensiones.A_Boolean_O(DR("MostrarError"))
                ' The columns must already exist when this runs, which is why RellenaLista calls
                ' it after binding and after AplicaFormatos.
                CrearReglaFormato(GridV.Columns(Columna), Expresion, Estilo, Regla, FilaCompleta, Not MostrarError)
            Next

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Core of the edit mode. With editando True the view becomes editable, every column is locked
    ''' first, and then only the listed fields are unlocked, recorded and highlighted. With False
    ''' the same fields are relocked and the bookkeeping is dropped. Returns whether at least one
    ''' listed field was found.
    ''' </summary>
    Private Function MEC_DesbloquearColumnasEdicion(editando As Boolean, campos As String) As Boolean
        Try
            'campos: indicar de forma manual las columnas editables. Los campos se indican separados por comas
            If campos.Trim = "" Then Return False
            If GridV.RowCount <= 0 Then Return False
            'Las columnas tienen desbloqueo de /solo lectura
            GridV.OptionsBehavior.ReadOnly = Not editando
            GridV.OptionsBehavior.Editable = editando
            Dim nColumnas As Integer = GridV.Columns.Count

            'Bloquear todas las columnas
            For c = 0 To nColumnas - 1
                Dim columna As GridColumn = GridV.Columns(c)
                columna.OptionsColumn.ReadOnly = True
                columna.OptionsColumn.AllowEdit = False
            Next
            'Desbloquear algunas, las indicadas
            Dim numeroColumnasEditables As Integer = 0
            ' Entries are used exactly as written, without trimming. Empty entries, such as those
            ' from doubled commas, are skipped.
            Dim listaCampos() As String = campos.Split(CChar(","))
            For Each campo As String In listaCampos
                If campo <> "" Then
                    ' A field that is not a grid column raises inside this Try and is skipped
                    ' without being counted, so "Precio,NoExiste" yields one editable column.
                    Try
                        Dim columna As GridColumn = GridV.Columns(campo)
                        MEC_DesbloquearColumnaEdicion(columna, editando)
                        'Guardar columnas editables 
                        numeroColumnasEditables += 1
                        ' The array grows by one for each accepted field, so index
                        ' numeroColumnasEditables-1 always holds the field just accepted.
                        If _MEC_columnasEdicion Is Nothing Then
                            ReDim _MEC_columnasEdicion(numeroColumnasEditables - 1)
                        Else
                            ReDim Preserve _MEC_columnasEdicion(numeroColumnasEditables - 1)
                        End If
                        _MEC_columnasEdicion(numeroColumnasEditables - 1) = campo
                    Catch ex As Exception

                    End Try
                End If
            Next

            Dim existeColumnaEditable As Boolean = False
            If numeroColumnasEditables > 0 Then existeColumnaEditable = True

            ' Edit mode starts only when at least one field was found. Otherwise even a call with
            ' editando True goes to the clean-up branch.
            If editando AndAlso existeColumnaEditable Then
                ' Flags are sized the table's rows by editable columns, e.g. 50 rows and 2 fields give
                ' a 50 by 2 array. Each ReDim clears any earlier flags.
                ReDim _MEC_cambiosCeldas(DimeDT.Rows.Count - 1, numeroColumnasEditables - 1)
                AddHandler GridV.RowCellStyle, AddressOf MEC_gridView_RowCellStyle_CeldaCambiada
                'Ejecutado cada vez que cambia de valor una celda a causa de la edición
                AddHandler GridV.CellValueChanged, AddressOf MEC_GridView_CellValueChanged_ModoEdicionColumnas
            Else
                'Conviene borrarlo porque podría estar 'atado', colocado cada vez que se edita una segunda lista tras la primera
                RemoveHandler GridV.RowCellStyle, AddressOf MEC_gridView_RowCellStyle_CeldaCambiada
                'El motivo de quitarlo es que la rutina dejaría de estar operativa para otras listas distintas, incluso no editables
                RemoveHandler GridV.CellValueChanged, AddressOf MEC_GridView_CellValueChanged_ModoEdicionColumnas
                ' Clearing both arrays makes MEC_CeldaCambiada report False and
                ' MEC_NumeroColumnasEdicion report 0 until edit mode starts again.
                _MEC_columnasEdicion = Nothing
                _MEC_cambiosCeldas = Nothing
            End If


            Return existeColumnaEditable
        Catch ex As System.Exception
            MsgBox("Error fijando columnas. Compruebe que en la lista exista la columna PrecioCompra" & vbNewLine & ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Highlights or unhighlights one column and sets its edit flags. When editing starts, a hidden
    ''' column is made visible so the user can reach it.
    ''' </summary>
    Private Function MEC_DesbloquearColumnaEdicion(Columna As GridColumn, editando As Boolean) As Boolean
        Dim visibleIndex As Integer
        visibleIndex = Columna.VisibleIndex
        If editando Then
            Columna.AppearanceCell.BackColor = Color.LightYellow
        Else
            Columna.AppearanceCell.BackColor = Color.White
        End If

        '2024.02.17: En algunos casos da error al intentar editar varias columnas (KeyNotFoundException: not exists column with fieldName "subtotal")
        If editando Then
            Columna.Visible = True
        End If
        Columna.OptionsColumn.ReadOnly = Not editando
        Columna.OptionsColumn.AllowEdit = editando
        Return True
    End Function
    ''' <summary>
    ''' Context menu for the column button. GridView1_MouseDown builds it on first use and reuses it
    ''' afterwards.
    ''' </summary>
    Private _MenuContextualEsquina As ContextMenuStrip
#End Region
    ''' <summary>
    ''' The grid's DefaultView cast to GridView. Almost every member goes through it, so Grid must
    ''' be set and its default view must be a GridView, or the cast throws.
    ''' </summary>
    Public ReadOnly Property GridV As GridView
        Get
            Return DirectCast(Grid.DefaultView, GridView)
        End Get
    End Property
    ''' <summary>
    ''' Resolves the table being shown: the one named by Tabla, otherwise DS.Tables(0). Returns
    ''' Nothing when DS is Nothing or the name is unknown. A DataSet with no tables throws on
    ''' Tables(0); the exception goes to SW.Util.MostrarError and the result is Nothing.
    ''' </summary>
    Public Function DimeDT() As DataTable
        Try
            If DS Is Nothing Then
                Return Nothing
            End If
            Dim DT As DataTable
            If Tabla <> "" Then
                DT = DS.Tables(Tabla)
            Else
                DT = DS.Tables(0)
            End If

            Return DT
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Binds the current data and, on the first fill of a list, sets the grid up. A refill with the
    ''' same TipoLista and CodigoLista only rebinds and tries to keep the focused row. A different
    ''' pair saves the old layout and clears the grid first. OmitirImplementarLayout is True on the
    ''' recursive retry after a layout was rejected.
    ''' </summary>
    Public Function RellenaLista(Optional ByVal OmitirImplementarLayout As Boolean = False) As Boolean
        Try
            ' Called on every fill so the selection painter stays attached exactly once and
            ' follows SelectionBackColor.
            CambiarColorFondoSeleccion(SelectionBackColor)
            Dim fila As Integer
            If _HayLista Then
                ' This comparison decides between a rebuild and a rebind. VaciarLista also resets
                ' _HayLista, which re-enables the first-fill setup below.
                If TipoLista <> _TipoListaAnterior Or CodigoLista <> _CodigoListaAnterior Then
                    VaciarLista()
                Else
                    Try
                        ' Remembered so the same row handle can be focused again after the data is
                        ' rebound. A value of 0 means nothing is restored.
                        fila = GridV.FocusedRowHandle
                    Catch ex As System.Exception

                    End Try
                End If
            End If

#Region "-- Datos"
            ' A filter binds a new DataView over DimeDT, so the table itself keeps all its rows
            ' for saving and export.
            If Filtro <> "" Then
                'Si se indica un filtro, resulta más correcto implementarlo mediante filtros (formas nativas de un grid) que no posibilidad de borrar datos
                Dim DT As DataTable
                DT = DimeDT()
                Dim dw As New DataView
                dw.Table = DT
                dw.RowFilter = Filtro
                Grid.DataSource = dw
            Else
#Region "-- Si no hay filtro"
                ' Without a filter there is nothing to bind when DS is missing or has no tables,
                ' and the call returns False before binding.
                If DS Is Nothing OrElse DS.Tables.Count = 0 Then Return False
                ' With a table name, the DataSet is bound with DataMember set to that name;
                ' otherwise the first table is bound directly.
                If Tabla <> "" Then
                    Grid.DataSource = DS
                    Grid.DataMember = Tabla
                Else
                    Grid.DataSource = DS.Tables(0)
                End If
                'Mantener la posición de la fila (2021.02.09)
                If fila <> 0 Then
                    Try
                        GridV.ClearSelection()
                        GridV.FocusedRowHandle = fila
                        GridV.SelectRow(fila)
                    Catch ex As System.Exception

                    End Try
                End If
#End Region
            End If
#End Region

            ' First-fill setup runs in this order: check-list filters, formats, then database
            ' rules, which need the formatted columns, then the column-width rule. The saved
            ' layout is restored last.
            If Not _HayLista Then
                '2023.09.06. Filtro rápido en cada columna
                If ColocarFiltrosTipoCheck Then ColocarFiltrosCheck()
                AplicaFormatos(Formatos)
                CargarReglasFormatos() 'Después de aplicar formatos
                'Autoajustar columnas
                If GridV.Columns.Count >= NumeroColumnasQuitarAutoajustar Then
                    GridV.OptionsView.ColumnAutoWidth = False 'Con muchas columnas, scroll horizontal en lugar de comprimirlas
                End If

                If OmitirImplementarLayout Then

                Else
#Region "-- Layout"
                    ' False means restoring failed, or the layout was rejected, deleted and the
                    ' grid emptied. The whole fill then runs again with the layout step skipped,
                    ' and that result is returned.
                    If RecuperarLayout() = False Then
                        Return RellenaLista(True) 'Vuelve a ejecutar todas las instrucciones de esta función, para que se vuelva a reconstruir bien el grid tras descartar el layout
                    End If
#End Region
                End If
            End If

            ' Recorded only after a successful bind, so the next call can tell a rebind from a
            ' list switch.
            _HayLista = True
            _TipoListaAnterior = TipoLista
            _CodigoListaAnterior = CodigoLista

#Region "---- Columnas indicando sumas"
            ' Any summary display format containing SUM loses a "SUMA=" or "SUM=" label, so
            ' "SUMA={0:n2}" becomes "{0:n2}" and the footer shows only the value.
            For i = 0 To GridV.Columns.Count - 1
                Dim columna As GridColumn = GridV.Columns(i)
                Dim formato As String = columna.SummaryItem.DisplayFormat
                If InStr(formato, "SUM") > 0 Then
                    formato = formato.Replace("SUMA=", "")
                    formato = formato.Replace("SUM=", "")
                    columna.SummaryItem.DisplayFormat = formato
                End If
            Next
#End Region
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            ErrorEx = ex
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets DS and defers to the main fill. Tabla keeps its previous value, so it must name a table
    ''' of the new set or be empty.
    ''' </summary>
    Public Function RellenaLista(DataS As DataSet) As Boolean
        Try
            DS = DataS
            Return RellenaLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            ErrorEx = ex
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Wraps the table in a fresh DataSet. A table that already belongs to another DataSet makes
    ''' Tables.Add throw, which ends in the Catch with False; the Shared MostrarGrid_ overloads
    ''' check DataT.DataSet to avoid this.
    ''' </summary>
    Public Function RellenaLista(DT As DataTable) As Boolean
        Try
            '20220822
            DS = New DataSet
            DS.Tables.Add(DT)
            Return RellenaLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            ErrorEx = ex
            Return False
        End Try
    End Function
    Public Property infoSQL As String
    ''' <summary>
    ''' Loads the SQL result through _db.DataSet and binds its table named "Table". The statement is
    ''' kept in infoSQL for the list information dialog. On failure the statement is passed to
    ''' SW.Util.MostrarError together with the exception.
    ''' </summary>
    Public Function RellenaLista(instruccionSql As String) As Boolean
        Try
            infoSQL = instruccionSql 'Info guardada para verla posteriormente. 20220706
            DS = _db.DataSet(instruccionSql, _AdaptadorDatos)

            Tabla = "Table"
            Return RellenaLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex, instruccionSql)
            ErrorEx = ex
            Return False
        End Try
    End Function
    Public Function DimeDV() As DataView
        Dim DV As DataView
        ' The rows the grid shows, in its order: Filtro and the grid's own filters are already
        ' applied, and the table's shared DefaultView is left as it is.
        Dim DT As DataTable = DimeDT.Clone
        ' Data row handles run from 0 to DataRowCount-1 in display order, so group rows are never
        ' imported. Each imported row is a copy, so changes to the returned view do not reach DS.
        For i = 0 To GridV.DataRowCount - 1
            DT.ImportRow(GridV.GetDataRow(i))
        Next
        DV = New DataView(DT)
        Return DV
    End Function
    ''' <summary>
    ''' Pass-through to _db.DataTable with the same arguments; the name defaults to "Table".
    ''' </summary>
    Public Function DimeDataTable(ByVal SSQL As String, Optional DS As DataSet = Nothing, Optional ByVal Nombre As String = "Table") As DataTable
        Return _db.DataTable(SSQL, DS, Nombre)
    End Function
    ''' <summary>
    ''' Sets display formats in two passes. First, when AsignarFormatoNumericoPorDefecto is on, each
    ''' column gets a default numeric format by data type. Then the rows of DtFormatos override the
    ''' defaults for the columns they name.
    ''' </summary>
    Public Function AplicaFormatos(DtFormatos As DataTable) As Boolean
        Try

            If AsignarFormatoNumericoPorDefecto Then
                'Asigna formato por defecto
                Dim nColumnas As Integer
                nColumnas = GridV.Columns.Count
                Dim c As Integer
                ' Byte, SByte, Short, UShort, Integer, UInteger, Long and ULong columns get
                ' FormatoDefectoEnteros; Single, Double and Decimal get FormatoDefectoDecimales.
                ' Any other type, dates and strings included, is left alone.
                For c = 0 To nColumnas - 1
                    Dim columna As GridColumn = GridV.Columns(c)
                    If columna.ColumnType Is GetType(Integer) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    ElseIf columna.ColumnType Is GetType(Single) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoDecimales
                    ElseIf columna.ColumnType Is GetType(Double) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoDecimales
                    ElseIf columna.ColumnType Is GetType(Decimal) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoDecimales
                    ElseIf columna.ColumnType Is GetType(Byte) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    ElseIf columna.ColumnType Is GetType(SByte) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    ElseIf columna.ColumnType Is GetType(UInteger) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    ElseIf columna.ColumnType Is GetType(Long) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    ElseIf columna.ColumnType Is GetType(ULong) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    ElseIf columna.ColumnType Is GetType(Short) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    ElseIf columna.ColumnType Is GetType(UShort) Then
                        columna.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        columna.DisplayFormat.FormatString = FormatoDefectoEnteros
                    End If
                Next
            End If
            'aplica formatos desde un elemento
            If DtFormatos Is Nothing Then

            Else
                For Each fila As DataRow In DtFormatos.Rows
                    Dim Columna As String
                    Dim Tipo As String
                    Dim Formato As String
                    ' Read by position, not by column name, so any table whose first three columns
                    ' are field, type code and format works.
                    Columna = fila(0).ToString
                    Tipo = fila(1).ToString
                    Formato = fila(2).ToString
                    If Columna <> "" Then
                        'Establecer formatos
                        Select Case Tipo.ToUpper
                            Case "N", "NUMERO", "NUMBER"
                                GridV.Columns(Columna).DisplayFormat.FormatType = FormatType.Numeric
                                GridV.Columns(Columna).DisplayFormat.FormatString = Formato
                            Case "D", "F", "FECHA", "DATE"
                                GridV.Columns(Columna).DisplayFormat.FormatType = FormatType.DateTime
                                GridV.Columns(Columna).DisplayFormat.FormatString = Formato
                            Case "C", "P", "CUSTOM", "PERSONALIZADO"
                                GridV.Columns(Columna).DisplayFormat.FormatType = FormatType.Custom
                                GridV.Columns(Columna).DisplayFormat.FormatString = Formato
                        End Select
                    End If
                Next
            End If
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Closes an open editor and posts the focused row to the data source, so a typed but
    ''' unconfirmed value is included before copying, pasting or saving. On an exception it returns
    ''' False.
    ''' </summary>
    Public Function UpdateCurrentRow() As Boolean
        'Para que se queden los datos metidos, y no tener que pulsar enter 
        Try
            If Grid.DefaultView.IsEditing Then Grid.DefaultView.CloseEditor()
            Grid.DefaultView.UpdateCurrentRow()
            Return True
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Posts pending edits, then hands DS and the stored adapter to _db.DataSetAplicarCambios and
    ''' returns its result. With no DS there is nothing to save, and True is returned.
    ''' </summary>
    Public Function GrabarCambios(Optional PedirConfirmacion As Boolean = False) As Boolean
        Try
            Dim Msg As String
            Msg = ""
            UpdateCurrentRow()

            If DS Is Nothing Then Return True
            Return _db.DataSetAplicarCambios(DS, _AdaptadorDatos, PedirConfirmacion, 0)
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens a non-modal listing window for an SQL statement and returns at once. With a parent
    ''' form the window becomes an MDI child, and its Tag holds CodigoListado so the open listing
    ''' can be found later.
    ''' </summary>
    Public Shared Function MostrarGrid_Listado(Titulo As String, InstruccionSql As String, Filtro As String, db As SW.__DB, Optional ValorInicialFiltro As String = "", Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional PermitirEdicion As Boolean = False, Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
        Try
            Dim F As New FGridLista(FGridLista.Accion.Listado, db, InstruccionSql, TipoListado, CodigoListado, Titulo, True, "", Filtro, ValorInicialFiltro)
            F.z_PermitirEdicion = PermitirEdicion
            If FormPadre IsNot Nothing Then
                F.Tag = CodigoListado 'Es necesario para después poder localizar el form si está abierto y enviarle datos, si se recibe notificación de algo que notificar
                F.MdiParent = FormPadre
            End If
            F.Show()
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Reuses the table's own DataSet when it has one. Only a free table is wrapped in a new set,
    ''' because a table can belong to a single DataSet.
    ''' </summary>
    Public Shared Function MostrarGrid_Listado(Titulo As String, ByRef DataT As DataTable, Optional Filtro As String = "", Optional ValorInicialFiltro As String = "", Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional PermitirEdicion As Boolean = False, Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
        Dim DS As DataSet
        If DataT.DataSet Is Nothing Then
            DS = New DataSet
            DS.Tables.Add(DataT)
        Else
            DS = DataT.DataSet
        End If
        Return MostrarGrid_Listado(Titulo, DS, Filtro, ValorInicialFiltro, TipoListado, CodigoListado, PermitirEdicion, FormPadre)
    End Function
    ''' <summary>
    ''' DataSet version of the listing window. Unlike the SQL version, it does not set Tag.
    ''' </summary>
    Public Shared Function MostrarGrid_Listado(Titulo As String, ByRef DataS As DataSet, Optional Filtro As String = "", Optional ValorInicialFiltro As String = "", Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional PermitirEdicion As Boolean = False, Optional ByRef FormPadre As System.Windows.Forms.Form = Nothing) As Boolean
        Try
            Dim F As New FGridLista(FGridLista.Accion.Listado, DataS, "", TipoListado, CodigoListado, Titulo, True, "", Filtro, ValorInicialFiltro)
            F.z_PermitirEdicion = PermitirEdicion
            If FormPadre IsNot Nothing Then
                F.MdiParent = FormPadre
            End If
            F.Show()
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Opens a modal picking window over an SQL statement. On OK it returns the selected rows and
    ''' fills DS and DR_FilaSeleccionada through ByRef. On cancel it returns Nothing and leaves them
    ''' untouched.
    ''' </summary>
    Public Shared Function MostrarGrid_Seleccion(Titulo As String, StrDB As SW.__DB, InstruccionSql As String, Optional TextoFindPanel As String = "", Optional MultiSeleccion As Boolean = True, Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional PermitirEdicion As Boolean = False, Optional ByRef DS As DataSet = Nothing, Optional ByRef DR_FilaSeleccionada As DataRow = Nothing) As DataTable
        Try
            Dim F As New FGridLista(FGridLista.Accion.Seleccion, StrDB, InstruccionSql, TipoListado, CodigoListado, Titulo, MultiSeleccion, TextoFindPanel, "", "")
            F.z_PermitirEdicion = PermitirEdicion
            If F.ShowDialog = DialogResult.OK Then
                DS = F.z_DS
                DR_FilaSeleccionada = F.z_DR_Actual
                Return F.z_DT_Seleccion
            Else
                Return Nothing
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Nothing in gives Nothing out. Otherwise the table is placed in a DataSet, its own or a new
    ''' one, and the DataSet overload is used.
    ''' </summary>
    Public Shared Function MostrarGrid_Seleccion(Titulo As String, ByRef DT As DataTable, Optional TextoFindPanel As String = "", Optional MultiSeleccion As Boolean = True, Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional PermitirEdicion As Boolean = False, Optional ByRef DR_FilaSeleccionada As DataRow = Nothing) As DataTable
        If DT Is Nothing Then Return Nothing
        Dim DS As DataSet
        If DT.DataSet Is Nothing Then
            DS = New DataSet
            DS.Tables.Add(DT)
        Else
            DS = DT.DataSet
        End If
        Return MostrarGrid_Seleccion(Titulo, DS, MultiSeleccion, TextoFindPanel, TipoListado, CodigoListado, PermitirEdicion, DR_FilaSeleccionada)
    End Function
    ''' <summary>
    ''' On OK, DataS is replaced by the window's DataSet, so the caller sees the data as the window
    ''' left it.
    ''' </summary>
    Public Shared Function MostrarGrid_Seleccion(Titulo As String, ByRef DataS As DataSet, Optional Multiseleccion As Boolean = True, Optional TextoFindPanel As String = "", Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional PermitirEdicion As Boolean = False, Optional ByRef DR_FilaSeleccionada As DataRow = Nothing) As DataTable
        Try
            Dim F As New FGridLista(FGridLista.Accion.Seleccion, DataS, "", TipoListado, CodigoListado, Titulo, Multiseleccion, TextoFindPanel, "", "")
            F.z_PermitirEdicion = PermitirEdicion
            If F.ShowDialog = DialogResult.OK Then
                DataS = F.z_DS
                DR_FilaSeleccionada = F.z_DR_Actual
                Return F.z_DT_Seleccion
            Else
                Return Nothing
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The data row behind the focused row, or Nothing when there is no view or no data row is
    ''' focused.
    ''' </summary>
    Public Function FilaActual() As DataRow
        Try
            If GridV Is Nothing Then Return Nothing
            Return GridV.GetFocusedDataRow
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function
    Public Function FilasSeleccionadas() As Integer()
        Return GridV.GetSelectedRows
    End Function

    ''' <summary>
    ''' Copies the selected rows into a new table with the same schema as the bound source. The
    ''' schema comes from whichever source type is bound: a DataSet with DataMember (the first table
    ''' when DataMember is empty), a DataTable, or the DataView used for Filtro. Any other source
    ''' yields Nothing.
    ''' </summary>
    Public Function Seleccion() As DataTable
        Dim DT As DataTable
        Try

            DT = Nothing
            Dim F() As Integer
            F = GridV.GetSelectedRows
            If F IsNot Nothing Then
                If TypeOf Grid.DataSource Is DataSet Then
                    Dim DS As DataSet
                    DS = Grid.DataSource

                    If Grid.DataMember = "" Then '2023.04.22
                        DT = DS.Tables(0).Clone
                    Else
                        DT = DS.Tables(Grid.DataMember).Clone
                    End If

                ElseIf TypeOf Grid.DataSource Is DataTable Then
                    DT = DirectCast(Grid.DataSource, DataTable).Clone
                ElseIf TypeOf Grid.DataSource Is DataView Then
                    Dim DV As DataView
                    DV = Grid.DataSource
                    DT = DV.Table.Clone
                End If
                If DT IsNot Nothing Then
                    For Each vale As Integer In F
                        DT.ImportRow(GridV.GetDataRow(vale))
                    Next
                End If
            End If
            Return DT
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Switches the filter popup of every current column to a checked list of values; columns added
    ''' later keep the default popup. It is called on the first fill when ColocarFiltrosTipoCheck is
    ''' set.
    ''' </summary>
    Public Function ColocarFiltrosCheck() As Boolean
        Try
            Dim nColumnas As Integer
            Dim c As Integer
            nColumnas = GridV.Columns.Count
            For c = 0 To nColumnas - 1
                Dim Columna As GridColumn
                Columna = GridV.Columns(c)
                Columna.OptionsFilter.FilterPopupMode = FilterPopupMode.CheckedList
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens a modal editing window and copies its DataSet back into DS whatever button closed it.
    ''' The DialogResult is returned for the caller to act on, and errors return Cancel.
    ''' </summary>
    Public Shared Function MostrarGrid_Edicion(Titulo As String, ByRef DS As DataSet, Optional Tabla As String = "", Optional MultiSeleccion As Boolean = True, Optional TipoListado As String = "", Optional CodigoListado As String = "") As DialogResult
        Dim Result As DialogResult
        Try
            Dim F As New FGridLista(FGridLista.Accion.Edicion, DS, Tabla, TipoListado, CodigoListado, Titulo, MultiSeleccion, "", "", "")
            Result = F.ShowDialog
            DS = F.z_DS
            Return Result
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return DialogResult.Cancel
        End Try
    End Function
    ''' <summary>
    ''' SQL version: the window loads the data itself, and DS receives it on return.
    ''' </summary>
    Public Shared Function MostrarGrid_Edicion(Titulo As String, InstruccionSql As String, db As SW.__DB, Optional MultiSeleccion As Boolean = True, Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional ByRef DS As DataSet = Nothing) As DialogResult
        Dim Result As DialogResult
        Try
            Dim F As New FGridLista(FGridLista.Accion.Edicion, db, InstruccionSql, TipoListado, CodigoListado, Titulo, MultiSeleccion, "", "", "")
            Result = F.ShowDialog
            DS = F.z_DS
            Return Result
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return DialogResult.Cancel
        End Try
    End Function

    ''' <summary>
    ''' Lets users type a dot as the decimal mark in numeric columns on machines whose separator
    ''' differs. With ",", the text "3.5" has no comma and one dot, so it becomes "3,5" and is
    ''' converted with A_Double. "1,5" or "1,234.5" already contain the comma and are left as typed.
    ''' </summary>
    Private Sub gridView1_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs)
        Try
            Dim view As GridView = GridV
            ' __EsNumerico decides from the focused column's data type, and only columns it
            ' accepts are adjusted.
            If __EsNumerico(view.FocusedColumn.ColumnType) Then
                Dim S As String
                S = StrExtensiones.SYS_SeparadorDecimal
                If S <> "." Then
                    'El equipo no usa punto decimal: si el número se escribe con punto, se cambia por el separador del sistema
                    If InStr(e.Value.ToString, S) = 0 Then 'No hay separador decimal del sistema
                        If InStr(e.Value.ToString, ".") <> 0 Then
                            e.Value = e.Value.ToString.Replace(".", S).A_Double
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens this list's own context menu when the column button is clicked. Other clicks fall
    ''' through to the grid's normal behavior.
    ''' </summary>
    Private Sub GridView1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Try
            Dim view As GridView = GridV
            Dim pt As GridHitInfo = view.CalcHitInfo(New Point(e.X, e.Y))
            If pt.HitTest = GridHitTest.ColumnButton Then
                If _MenuContextualEsquina Is Nothing Then
                    _MenuContextualEsquina = New ContextMenuStrip()
                    _MenuContextualEsquina.Items.Add("Copiar", My.Resources.CopyHS, New EventHandler(AddressOf Copiar_Click))
                    _MenuContextualEsquina.Items.Add("Copiar celda actual", Nothing, New EventHandler(AddressOf CopiarCelda_Click))
                    _MenuContextualEsquina.Items.Add("Copiar selección", Nothing, New EventHandler(AddressOf CopiarSeleccion_Click))
                    If GridV.OptionsSelection.MultiSelect Then
                        _MenuContextualEsquina.Items.Add("Seleccionar todo", Nothing, New EventHandler(AddressOf SeleccionarTodo_Click))
                    End If
                    _MenuContextualEsquina.Items.Add(New ToolStripSeparator())
                    _MenuContextualEsquina.Items.Add("Tabla dinámica y gráficos", My.Resources.GraficoPivot_16x16, New EventHandler(AddressOf TablaDinamica_Click))
                    _MenuContextualEsquina.Items.Add(New ToolStripSeparator())
                    _MenuContextualEsquina.Items.Add("Imprimir", My.Resources.PrintHS, New EventHandler(AddressOf Imprimir_Click))
                    _MenuContextualEsquina.Items.Add("Vista previa", My.Resources.PrintPreviewHS, New EventHandler(AddressOf VistaPrevia_Click))
                    _MenuContextualEsquina.Items.Add("Imprimir (indicando columnas)", Nothing, New EventHandler(AddressOf ImprimirIndicandoColumnas_Click))
                    _MenuContextualEsquina.Items.Add(New ToolStripSeparator())
                    _MenuContextualEsquina.Items.Add("Snap (lista)", Nothing, New EventHandler(AddressOf ImprimirSnapLista_Click))
                    _MenuContextualEsquina.Items.Add("Snap (registro actual)", Nothing, New EventHandler(AddressOf ImprimirSnapRegistroActual_Click))
                    _MenuContextualEsquina.Items.Add(New ToolStripSeparator())
                    Dim Mnu As ToolStripItem = _MenuContextualEsquina.Items.Add("Exportar", My.Resources.Export_16x16) 'Exportar
                    'Exportaciones
                    DirectCast(Mnu, ToolStripMenuItem).DropDownItems.Add("Archivo XLS (Excel)", Nothing, New EventHandler(AddressOf ExportarXLS_Click))
                    DirectCast(Mnu, ToolStripMenuItem).DropDownItems.Add("Archivo TXT (Texto)", Nothing, New EventHandler(AddressOf ExportarTXT_Click))
                    DirectCast(Mnu, ToolStripMenuItem).DropDownItems.Add("Archivo RTF (Texto con formato)", Nothing, New EventHandler(AddressOf ExportarRTF_Click))
                    DirectCast(Mnu, ToolStripMenuItem).DropDownItems.Add("Archivo PDF (Acrobat)", Nothing, New EventHandler(AddressOf ExportarPDF_Click))
                    DirectCast(Mnu, ToolStripMenuItem).DropDownItems.Add("Archivo HTML (Explorador)", Nothing, New EventHandler(AddressOf ExportarHTML_Click))
                    DirectCast(Mnu, ToolStripMenuItem).DropDownItems.Add("Archivo XML (Sólo datos)", Nothing, New EventHandler(AddressOf ExportarXML_Click))
                    DirectCast(Mnu, ToolStripMenuItem).DropDownItems.Add("Archivo XML (Esquema y datos)", Nothing, New EventHandler(AddressOf ExportarXML2_Click))
                    _MenuContextualEsquina.Items.Add(New ToolStripSeparator())
                    _MenuContextualEsquina.Items.Add("Crear nueva columna", Nothing, New EventHandler(AddressOf CrearNuevaColumna_Click))
                    _MenuContextualEsquina.Items.Add("Información del listado", My.Resources.Info_16x16, New EventHandler(AddressOf InformacionLista_Click))
                    _MenuContextualEsquina.Items.Add(New ToolStripSeparator())
                    _MenuContextualEsquina.Items.Add(New ToolStripSeparator())
                    _MenuContextualEsquina.Items.Add("Restaurar 'layout'", Nothing, New EventHandler(AddressOf RestaurarLayout_Click))
                End If
                'Show menu
                Dim screenPoint As Point = SW.Form.Control.Posicion(Grid, Nothing)
                screenPoint.X += e.X
                screenPoint.Y += e.Y
                _MenuContextualEsquina.Show(screenPoint)
            End If
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies rows to the clipboard through GridV.CopyToClipboard. Without SoloSeleccion,
    ''' multi-select is switched on and every row selected, so the whole view is copied. Headers are
    ''' included unless OmitirEncabezamiento is set. Afterwards the selection is cancelled in both
    ''' modes, MultiSelect is put back, and the header option is left True.
    ''' </summary>
    Public Function Copiar(Optional SoloSeleccion As Boolean = False, Optional OmitirEncabezamiento As Boolean = False) As Boolean
        Dim view As GridView = GridV
        Dim MultiSeleccion As Boolean
        Try
            MultiSeleccion = GridV.OptionsSelection.MultiSelect
            If SoloSeleccion Then

            Else
                GridV.OptionsSelection.MultiSelect = True
                GridV.SelectAll()
            End If
            If OmitirEncabezamiento Then
                GridV.OptionsBehavior.CopyToClipboardWithColumnHeaders = False
            Else
                GridV.OptionsBehavior.CopyToClipboardWithColumnHeaders = True 'incluye los encabezamientos al copiar
            End If
            GridV.CopyToClipboard()
            GridV.CancelSelection()
            GridV.OptionsSelection.MultiSelect = MultiSeleccion
            If SoloSeleccion Then

            Else
                GridV.CancelSelection()
            End If
            If OmitirEncabezamiento Then
                GridV.OptionsBehavior.CopyToClipboardWithColumnHeaders = True
            End If
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Pastes clipboard text into the grid. Text with a line break or tab is treated as a block,
    ''' with rows by line and columns by tab, starting at the focused cell. Any other text is
    ''' written as one value into every selected cell. Read-only columns are skipped once the user
    ''' agrees, and a non-editable view returns False.
    ''' </summary>
    Function Pegar() As Boolean
        Try
            '20221214
            If Not GridV.Editable Then Return False
            UpdateCurrentRow()
            Dim txt As String
            txt = SW.Sistema.PegarTexto
            If txt = "" Then Return False
            ' Only a line break or a tab switches to block mode; a single value without them goes
            ' to the selected cells further down.
            If InStr(txt, vbNewLine) > 0 Or InStr(txt, vbTab) > 0 Then '20221206 'Si en el texto hay caracteres de final de línea o tabuladores, implica copiado desde un grid
                Dim nlineas As Integer
                Dim columnasEnBrutoCopiadas As Integer
                nlineas = STR_NumeroLineasTexto(txt, columnasEnBrutoCopiadas)
                'Pegue como si fuera una selección rectangular copiada de Excel
                Dim filaOrigen, columnaActual As Integer
                filaOrigen = GridV.FocusedRowHandle
                columnaActual = GridV.FocusedColumn.AbsoluteIndex
                'Si última fila, crear una más
                If filaOrigen < -20000000 Then
                    GridV.AddNewRow()
                    GridV.FocusedRowHandle = GridV.RowCount - 1
                    UpdateCurrentRow()
                    GridV.FocusedRowHandle = GridV.RowCount - 2
                    filaOrigen = GridV.FocusedRowHandle
                End If

                'Validar columna no sea ReadOnly
                For i = columnaActual To Math.Min(columnaActual + columnasEnBrutoCopiadas, GridV.Columns.Count) - 1
                    If GridV.Columns(i).ReadOnly Then
                        Dim r As MsgBoxResult
                        r = MsgBox("La columna " & i.ToString & " '" & GridV.Columns(i).Caption & "' es de solo lectura, y por tanto no se podrán pegar los datos" & vbNewLine & "¿Desea continuar y pegar el resto de celdas, ignorando las que coincidan con columnas de solo lectura?", MsgBoxStyle.YesNo)
                        If r = MsgBoxResult.Yes Then
                            Exit For
                        Else
                            Return False
                        End If

                    End If
                Next

                Dim filas() As String
                Dim filaSiguiente As Integer
                Dim columnaPegado As Integer
                filaSiguiente = filaOrigen
                ' Line-feed characters are stripped from each piece, so a piece holding only a
                ' line feed counts as an empty line.
                filas = txt.Split(vbNewLine) 'Split en líneas
                For Each Linea As String In filas
                    If Linea.Replace(vbLf, "") = "" Then

                    Else
                        nlineas -= 1
                        Linea = Linea.Replace(vbNewLine, "")
                        Linea = Linea.Replace(vbCr, "")
                        Linea = Linea.Replace(vbLf, "")
                        columnaPegado = columnaActual
                        ' Values fill consecutive columns from the focused one, and values past
                        ' the last column are dropped. Lines "1 tab 2" and "3 tab 4" pasted at row
                        ' 5, column 2 set rows 5 and 6, columns 2 and 3.
                        For Each valor As String In Linea.Split(CChar(vbTab)) 'Split en campos, separados por TAB
                            If Not (GridV.Columns.Count - 1 < columnaPegado) Then
                                If GridV.Columns(columnaPegado).ReadOnly Then
                                    'Columna de solo lectura: no se pega el valor
                                Else
                                    GridV.SetRowCellValue(filaSiguiente, GridV.Columns(columnaPegado), valor)
                                End If
                            End If
                            columnaPegado += 1
                        Next
                        ' Each line is posted before moving on, so the row count checked next
                        ' includes any row added for it.
                        UpdateCurrentRow()
                    End If
                    ' Empty lines still advance one row. A new row is added when the next target
                    ' is past the end and lines remain to paste, so a long block extends the grid.
                    filaSiguiente += 1
                    If nlineas > 0 AndAlso filaSiguiente >= GridV.RowCount Then
                        GridV.AddNewRow()
                    End If
                    GridV.FocusedRowHandle = filaSiguiente

                Next
                ' Focus returns to the first pasted row when done.
                GridV.FocusedRowHandle = filaOrigen
                Return True
            End If
            'Una única celda o varias seleccionadas
            Dim celdas() As DevExpress.XtraGrid.Views.Base.GridCell
            ' Single-value path. The same prompt rule applies, then the text goes to each selected
            ' cell outside read-only columns, even when the cells span several rows.
            celdas = GridV.GetSelectedCells()
            For Each celda As DevExpress.XtraGrid.Views.Base.GridCell In celdas
                If celda.Column.ReadOnly Then
                    Dim r As MsgBoxResult
                    r = MsgBox("La columna " & celda.Column.AbsoluteIndex.ToString & " '" & celda.Column.Caption & "' es de solo lectura, y por tanto no se podrán pegar los datos" & vbNewLine & "¿Desea continuar y pegar el resto de celdas, ignorando las que coincidan con columnas de solo lectura?", MsgBoxStyle.YesNo)
                    If r = MsgBoxResult.Yes Then
                        Exit For
                    Else
                        Return False
                    End If
                End If
            Next
            celdas = GridV.GetSelectedCells()
            For Each celda As DevExpress.XtraGrid.Views.Base.GridCell In celdas
                If celda.Column.ReadOnly Then Continue For
                GridV.SetRowCellValue(celda.RowHandle, celda.Column, txt)
            Next
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Adds six string parameters to FF: list type, code, template path, filter and both default
    ''' number formats. The names are English only when the language is "en". With
    ''' IdiomaParametrosSnap empty, the language comes from the current UI culture name through
    ''' SL.Datos.VCad with "-", lowercased; any other result gives the Spanish names.
    ''' </summary>
    Private Function GeneraParametrosSnap(FF As XF_Snap, Tipo As String, Ruta As String) As Boolean
        Dim Idioma As String
        Idioma = IdiomaParametrosSnap
        If Idioma = "" Then Idioma = SL.Datos.VCad(CultureInfo.CurrentUICulture.ToString, "-").ToLower
        If Idioma = "en" Then
            FF.GenerarParametro("List_Type", GetType(String), Tipo)
            FF.GenerarParametro("List_Code", GetType(String), CodigoLista)
            FF.GenerarParametro("List_DefaultPath", GetType(String), Ruta) '2023.03.27
            FF.GenerarParametro("List_Filter", GetType(String), Filtro) '2023.03.27
            FF.GenerarParametro("List_DecFormat", GetType(String), FormatoDefectoDecimales) '2023.03.27
            FF.GenerarParametro("List_IntFormat", GetType(String), FormatoDefectoEnteros) '2023.03.27
        Else
            FF.GenerarParametro("Lista_Tipo", GetType(String), Tipo)
            FF.GenerarParametro("Lista_Codigo", GetType(String), CodigoLista)
            FF.GenerarParametro("Lista_RutaDefecto", GetType(String), Ruta) '2023.03.27
            FF.GenerarParametro("Lista_Filtro", GetType(String), Filtro) '2023.03.27
            FF.GenerarParametro("Lista_FormatoDecimales", GetType(String), FormatoDefectoDecimales) '2023.03.27
            FF.GenerarParametro("Lista_FormatoEnteros", GetType(String), FormatoDefectoEnteros) '2023.03.27
        End If

    End Function
    ''' <summary>
    ''' Opens the template for the focused record, expected next to the application as
    ''' R_&lt;type&gt;_&lt;code&gt;.snx. With TipoLista empty the type part is "Current", so code
    ''' "07" gives R_Current_07.snx. The record's fields are added through GenerarParametros with
    ''' the "D_" prefix; with no focused data row, the first table row is used.
    ''' </summary>
    Public Function ImprimirSnapRegistroActual() As Boolean
        Try
            Dim Tipo As String
            Tipo = TipoLista
            If Tipo = "" Then Tipo = "Current"
            Dim RutaPlantilla As String
            RutaPlantilla = My.Application.Info.DirectoryPath & "\" & "R_" & Tipo & "_" & CodigoLista & ".snx"
            Dim FF As XF_Snap 'Formulario de Snap con los parámetros del registro correspondiente
            FF = New XF_Snap(_db)
            FF.z_Tipo = TipoLista
            GeneraParametrosSnap(FF, Tipo, RutaPlantilla)
            '20220902. Nuevo: parámetros con referencia al registro actual, antes de mandarlo a imprimir
            Dim DT As DataTable
            DT = DimeDT()
            Dim DR As DataRow
            DR = FilaActual()
            If DR Is Nothing Then
                If DT.Rows.Count > 0 Then
                    DR = DT.Rows(0)
                End If
            End If
            If DR IsNot Nothing Then
                FF.GenerarParametros("D_", DR)
            End If

            FF.z_RutaSnap = RutaPlantilla
            FF.ShowDialog()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Uses the list template L_&lt;type&gt;_&lt;code&gt;.snx, with the type defaulting to "List".
    ''' Each column of the record becomes a parameter named "D_" plus the column name, typed from
    ''' the value's runtime type. The whole DimeDT table, not only the rows the grid shows, is given
    ''' as data source under the type name.
    ''' </summary>
    Public Function ImprimirSnapLista() As Boolean
        Try
            Dim Tipo As String
            Tipo = TipoLista
            If Tipo = "" Then Tipo = "List"
            Dim RutaPlantilla As String
            RutaPlantilla = My.Application.Info.DirectoryPath & "\" & "L_" & Tipo & "_" & CodigoLista & ".snx"
            Dim FF As XF_Snap
            FF = New XF_Snap(_db)
            FF.z_Tipo = TipoLista
            GeneraParametrosSnap(FF, Tipo, RutaPlantilla)

            '20220902. Nuevo: parámetros con referencia al registro actual, antes de mandarlo a imprimir
            Dim DT As DataTable
            DT = DimeDT()
            Dim DR As DataRow
            DR = FilaActual()
            If DR Is Nothing Then
                If DT.Rows.Count > 0 Then
                    DR = DT.Rows(0)
                End If
            End If
            If DR IsNot Nothing Then
                Dim nColumnas As Integer
                nColumnas = DT.Columns.Count
                For i = 0 To nColumnas - 1
                    Dim Columna As String
                    Columna = DT.Columns(i).ColumnName
                    FF.GenerarParametro("D_" & Columna, DR(i).GetType, DR(i))
                Next
            End If

            FF.GenerarDataSource(Tipo, DT)
            FF.z_RutaSnap = RutaPlantilla
            FF.ShowDialog()
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Prints or previews the grid through its own printing support. "{Preguntar}" asks for a
    ''' title, defaulting to the current view caption, and a non-empty answer is shown as the
    ''' caption for the printout. The caption and its visibility are put back afterwards.
    ''' </summary>
    Public Function Imprimir(VistaPrevia As Boolean, Optional Titulo As String = "{Preguntar}") As Boolean
        Try
            If Grid.IsPrintingAvailable Then
                Dim TituloActual As String
                TituloActual = GridV.ViewCaption
                Dim MostrarCaption As Boolean
                MostrarCaption = GridV.OptionsView.ShowViewCaption

                If Titulo = "{Preguntar}" Then
                    Titulo = ""
                    Titulo = InputBox("Título:", , TituloActual)
                    If Titulo <> "" Then
                        GridV.ViewCaption = Titulo
                        GridV.OptionsView.ShowViewCaption = True
                    End If
                End If

                If VistaPrevia Then
                    Grid.ShowPrintPreview()
                Else
                    Grid.Print()
                End If
                GridV.ViewCaption = TituloActual
                GridV.OptionsView.ShowViewCaption = MostrarCaption
                Return True
            Else
                MsgBox("Impresión no disponible")
                Return False
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Prints DimeDT, the whole table rather than the grid's filtered rows, through
    ''' SW.Impresora.Lista.Imprimir_DT with up to three titles. "{TableName}" in any title becomes
    ''' the table name, so the default first title is just that name. PSettings is passed on ByRef
    ''' and the call's result is returned.
    ''' </summary>
    Public Function ImprimirIndicandoColumnas(Optional Titulo1 As String = "{TableName}", Optional Titulo2 As String = "", Optional Titulo3 As String = "", Optional ByRef PSettings As System.Drawing.Printing.PrinterSettings = Nothing) As Boolean
        Dim ListSettings As Boolean
        Try
            Dim DT As DataTable
            DT = DimeDT()
            If DT Is Nothing Then
                SW.Util.DarMensaje("No hay datos")
            Else
                Dim L As SW.Impresora.Lista
                L = New SW.Impresora.Lista
                Titulo1 = Titulo1.Replace("{TableName}", DT.TableName)
                Titulo2 = Titulo2.Replace("{TableName}", DT.TableName)
                Titulo3 = Titulo3.Replace("{TableName}", DT.TableName)
                ListSettings = L.Imprimir_DT(DT, Titulo1, Titulo2, Titulo3, PSettings)
                Return ListSettings
            End If
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Extends the column header menu with toggles whose text follows the current state: auto width
    ''' on or off, footer totals shown or hidden, group footers, and a column properties item tagged
    ''' with the clicked column. Other menu types are left as they are.
    ''' </summary>
    Private Sub gridView1_ShowGridMenu(ByVal sender As Object, ByVal e As PopupMenuShowingEventArgs)
        'Opciones del menú de cabecera de columna
        Try
            If e.MenuType = GridMenuType.Column Then
                Dim menu As DevExpress.XtraGrid.Menu.GridViewColumnMenu
                menu = e.Menu
                If menu.Column IsNot Nothing Then
                    'Opciones generales del grid
                    If GridV.OptionsView.ColumnAutoWidth Then
                        Dim i As New DXMenuItem("Desactivar auto-ajustar anchos de columnas", New EventHandler(AddressOf DesactivarAutoAjustarAnchos_Click))
                        i.BeginGroup = True
                        menu.Items.Add(i)
                    Else
                        Dim i As New DXMenuItem("Activar auto-ajustar anchos de columnas", New EventHandler(AddressOf ActivarAutoAjustarAnchos_Click))
                        i.BeginGroup = True
                        menu.Items.Add(i)
                    End If

                    If GridV.OptionsView.ShowFooter Then
                        Dim i As New DXMenuItem("Ocultar totales", New EventHandler(AddressOf OcultarTotales_Click))
                        i.BeginGroup = True
                        menu.Items.Add(i)
                    Else
                        Dim i As New DXMenuItem("Mostrar totales", New EventHandler(AddressOf MostrarTotales_Click))
                        i.BeginGroup = True
                        menu.Items.Add(i)
                    End If

                    ' Only VisibleAlways and VisibleIfExpanded get an item, and the two handlers
                    ' switch between exactly those modes. Any other mode shows no group-footer
                    ' entry.
                    Select Case GridV.OptionsView.GroupFooterShowMode
                        Case GroupFooterShowMode.VisibleAlways
                            Dim i As New DXMenuItem("Ocultar totales en elementos agrupados", New EventHandler(AddressOf OcultarTotalesElementosAgrupados_Click))
                            menu.Items.Add(i)
                        Case GroupFooterShowMode.VisibleIfExpanded
                            Dim i As New DXMenuItem("Mostrar totales en elementos agrupados", New EventHandler(AddressOf MostrarTotalesElementosAgrupados_Click))
                            menu.Items.Add(i)
                    End Select


                    Dim c As DevExpress.XtraGrid.Columns.GridColumn
                    c = e.HitInfo.Column
                    If c IsNot Nothing Then
                        Dim i As New DXMenuItem("Propiedades de columna", New EventHandler(AddressOf MostrarPropiedadesDeColumna_Click))
                        i.Tag = c
                        menu.Items.Add(i)
                    End If
                End If
            End If
        Catch ex As System.Exception

        End Try
    End Sub
    Private Sub Copiar_Click(ByVal sender As Object, ByVal e As EventArgs)
        Copiar()
    End Sub
    Private Sub CopiarSeleccion_Click(ByVal sender As Object, ByVal e As EventArgs)
        Copiar(True)
    End Sub
    ''' <summary>
    ''' Attached to the GridControl. In whole-row selection mode, Ctrl+C copies just the focused
    ''' cell's value and marks the key handled, so the grid's row copy does not run. In other modes
    ''' the grid copies as usual.
    ''' </summary>
    Private Sub gridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Try
            If e.Control Then
                If e.KeyCode = Keys.C Then
                    If GridV.OptionsSelection.MultiSelectMode = GridMultiSelectMode.RowSelect Then
                        'Con la selección orientada a filas completas, CTRL+C copia sólo la celda actual
                        CopiarCeldaActual(True)
                        e.Handled = True
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Copies the focused value as text. With darMensaje the user is told what was copied, or that
    ''' there was no current cell. No return value is set, so callers get False.
    ''' </summary>
    Private Function CopiarCeldaActual(Optional darMensaje As Boolean = False) As Boolean
        'Copia al portapapeles el valor de la celda actual
        Try
            If GridV.FocusedValue Is Nothing Then
                If darMensaje Then SW.Util.DarMensaje("No hay celda actual")
            Else
                Dim cadena As String = GridV.FocusedValue.ToString
                If SW.Sistema.CopiarTexto(cadena) Then
                    If darMensaje Then SW.Util.DarMensaje("Copiado: " & cadena)
                Else
                    If darMensaje Then SW.Util.DarMensaje("Error copiando: " & cadena)
                End If
            End If
        Catch ex As Exception
            If darMensaje Then SW.Util.DarMensaje("Error copiando: " & ex.ToString)
        End Try
    End Function
    Private Sub CopiarCelda_Click(ByVal sender As Object, ByVal e As EventArgs)
        CopiarCeldaActual(True)
    End Sub
    Private Sub SeleccionarTodo_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try


            Dim Multiseleccion As Boolean
            Multiseleccion = GridV.OptionsSelection.MultiSelect
            If Multiseleccion Then
                GridV.SelectAll()
            Else
                ' UI cultures whose name starts with "en" get the English message; all others get
                ' the Spanish one.
                If CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    MsgBox("No multiselect grid")
                Else
                    MsgBox("El grid no es multiselección")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the pivot and chart view over the rows the grid shows, taken through DimeDV. For a
    ''' typed list the codes get the "TD_" and "BI_" prefixes, so type "Ventas" and code "01" give
    ''' "TD_Ventas" and "BI_01". For an untyped list both are passed unchanged.
    ''' </summary>
    Private Sub TablaDinamica_Click(sender As Object, e As EventArgs)
        Try
            If DS Is Nothing Then
                MsgBox("No se ha definido un origen de datos correcto")
            Else
                Dim Tipo As String
                Dim Codigo As String
                Tipo = TipoLista
                Codigo = CodigoLista
                If Tipo <> "" Then
                    Tipo = "TD_" & Tipo 'pivot
                    Codigo = "BI_" & Codigo 'gráfico
                End If
                __XtraPivotGrid.__MostrarPivotGrid(TipoLista, DimeDV().ToTable, Tipo, Codigo, Nothing, True, True)
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub Imprimir_Click(ByVal sender As Object, ByVal e As EventArgs)
        Imprimir(False)
    End Sub
    Private Sub ImprimirIndicandoColumnas_Click(ByVal sender As Object, ByVal e As EventArgs)
        ImprimirIndicandoColumnas()
    End Sub
    Private Sub ImprimirSnapRegistroActual_Click(ByVal sender As Object, ByVal e As EventArgs)
        ImprimirSnapRegistroActual()
    End Sub
    Private Sub ImprimirSnapLista_Click(ByVal sender As Object, ByVal e As EventArgs)
        ImprimirSnapLista()
    End Sub
    ''' <summary>
    ''' Deletes the layout file, which also empties the grid, then binds the data again so the
    ''' columns come back without the saved layout.
    ''' </summary>
    Private Sub RestaurarLayout_Click(ByVal sender As Object, ByVal e As EventArgs)
        EliminarLayout(True)
        RellenaLista()
    End Sub
    ''' <summary>
    ''' Lists the list type and code, the machine name and the Windows user. When an SQL statement
    ''' was loaded, it follows after fifteen blank lines.
    ''' </summary>
    Private Sub InformacionLista_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim F As New SW.FListaMensajes
            F.NuevaLinea("Tipo de listado: " & TipoLista)
            F.NuevaLinea("Código de lista: " & CodigoLista)
            F.NuevaLinea("Nombre de equipo: " & My.Computer.Name)
            F.NuevaLinea("Usuario Windows: " & My.User.Name)
            If infoSQL <> "" Then
                '20220706
                Dim c As Integer
                For c = 1 To 15
                    F.NuevaLinea("")
                Next
                F.NuevaLinea(infoSQL)
            End If
            F.ShowDialog()
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adds an unbound decimal column and opens FColumna to define it, with
    ''' ShowUnboundExpressionMenu letting the user edit its expression. Only on OK is the column
    ''' made visible and read-only.
    ''' </summary>
    Private Sub CrearNuevaColumna_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim cColumna As GridColumn = GridV.AddUnboundColumn
            If cColumna IsNot Nothing Then
                cColumna.UnboundType = DevExpress.Data.UnboundColumnType.Decimal
                cColumna.DisplayFormat.FormatType = FormatType.Numeric
                cColumna.ShowUnboundExpressionMenu = True
                Dim F As FColumna
                F = New FColumna(cColumna)
                If F.ShowDialog = DialogResult.OK Then
                    cColumna.Visible = True
                    cColumna.OptionsColumn.ReadOnly = True
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Sub
    Private Sub VistaPrevia_Click(ByVal sender As Object, ByVal e As EventArgs)
        Imprimir(True)
    End Sub

    Private Sub ExportarXLS_Click(ByVal sender As Object, ByVal e As EventArgs)
        Exportar(TiposExportacion.XLS)
    End Sub
    Private Sub ExportarTXT_Click(ByVal sender As Object, ByVal e As EventArgs)
        Exportar(TiposExportacion.TXT)
    End Sub
    Private Sub ExportarRTF_Click(ByVal sender As Object, ByVal e As EventArgs)
        Exportar(TiposExportacion.RTF)
    End Sub
    Private Sub ExportarPDF_Click(ByVal sender As Object, ByVal e As EventArgs)
        Exportar(TiposExportacion.PDF)
    End Sub
    Private Sub ExportarHTML_Click(ByVal sender As Object, ByVal e As EventArgs)
        Exportar(TiposExportacion.HTML)
    End Sub
    Private Sub ExportarXML_Click(ByVal sender As Object, ByVal e As EventArgs)
        Exportar(TiposExportacion.XML)
    End Sub
    Private Sub ExportarXML2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Exportar(TiposExportacion.XML2)
    End Sub
    Public Enum TiposExportacion
        XLS
        TXT
        RTF
        PDF
        HTML
        XML
        XML2
    End Enum
    ''' <summary>
    ''' Exports to a file chosen by the user when Archivo is empty, and writes the chosen name back
    ''' through ByRef. An existing file is never overwritten: the user is told and False is
    ''' returned. The view formats export what the grid shows, while both XML formats write the
    ''' whole DS, XML2 with its schema.
    ''' </summary>
    Public Function Exportar(Tipo As TiposExportacion, Optional ByRef Archivo As String = "") As Boolean
        Try
            If Archivo = "" Then
                Dim Ext As String
                Ext = Tipo.ToString
                ' XML2 differs only in content, so its dialog filters on the same .XML extension.
                If Ext = "XML2" Then Ext = "XML"
                Dim SF As New SaveFileDialog
                SF.Filter = "Archivos " & Ext & "|*." & Ext
                If SF.ShowDialog = DialogResult.OK Then
                    Archivo = SF.FileName
                End If
            End If
            If Archivo = "" Then Return False
            If File.Exists(Archivo) Then
                If CultureInfo.CurrentUICulture.ToString Like "en*" Then
                    MsgBox("File already exists. Cannot overwrite it." & vbNewLine & Archivo)
                Else
                    MsgBox("Ya existe el archivo " & Archivo)
                End If
                Return False
            Else
                Select Case Tipo
                    Case TiposExportacion.XLS
                        GridV.ExportToXls(Archivo)
                    Case TiposExportacion.TXT
                        GridV.ExportToText(Archivo)
                    Case TiposExportacion.RTF
                        GridV.ExportToRtf(Archivo)
                    Case TiposExportacion.PDF
                        GridV.ExportToPdf(Archivo)
                    Case TiposExportacion.HTML
                        GridV.ExportToHtml(Archivo)
                    Case TiposExportacion.XML
                        DS.WriteXml(Archivo)
                    Case TiposExportacion.XML2
                        DS.WriteXml(Archivo, XmlWriteMode.WriteSchema)
                End Select
                Return True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The two group-footer handlers switch between always showing group totals and showing them
    ''' only for expanded groups.
    ''' </summary>
    Private Sub MostrarTotalesElementosAgrupados_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleAlways
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub OcultarTotalesElementosAgrupados_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.GroupFooterShowMode = GroupFooterShowMode.VisibleIfExpanded
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    'ShowFooter
    Private Sub MostrarTotales_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ShowFooter = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub OcultarTotales_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ShowFooter = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    'ShowGroupPanel
    Private Sub MostrarPanelAgrupacion_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ShowGroupPanel = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub OcultarPanelAgrupacion_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ShowGroupPanel = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub MostrarFilaFiltros_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ShowAutoFilterRow = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub OcultarFilaFiltros_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ShowAutoFilterRow = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub ActivarAutoAjustarAnchos_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ColumnAutoWidth = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub DesactivarAutoAjustarAnchos_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            GridV.OptionsView.ColumnAutoWidth = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub MostrarPropiedadesDeColumna_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim c As GridColumn
            c = DirectCast(sender, DXMenuItem).Tag
            Dim F As FColumna
            F = New FColumna(c)
            F.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' One-time view setup called by the constructor. Layouts keep format rules, conditional
    ''' formatting is offered in the menu, a saved filter string is cleared, find text is cleared
    ''' when the find panel closes, multi-select is on, and the key, menu, mouse, indicator, summary
    ''' and validation handlers are attached. A second call would attach every handler again. Errors
    ''' are swallowed, and True is returned either way.
    ''' </summary>
    Public Function PreparaGridParaLista() As Boolean
        Try
            With GridV
                .OptionsLayout.StoreFormatRules = True
                .OptionsMenu.ShowConditionalFormattingItem = True

                'Limpiar filtro, para que no pase lo que guarda en el layout '2023.03.06
                .ActiveFilterString = ""

                'Limpiar la búsqueda tras 'cerrar' el buscador
                .OptionsFind.ClearFindOnClose = True

                .OptionsSelection.EnableAppearanceHideSelection = False
                .OptionsSelection.MultiSelect = True
                AddHandler GridV.GridControl.KeyDown, AddressOf gridView1_KeyDown
                AddHandler .PopupMenuShowing, AddressOf gridView1_ShowGridMenu
                AddHandler .MouseDown, AddressOf GridView1_MouseDown
                AddHandler .CustomDrawRowIndicator, AddressOf gridView1_CustomDrawRowIndicator
                AddHandler .GridMenuItemClick, AddressOf GridView1_GridMenuItemClick
                AddHandler .ValidatingEditor, AddressOf gridView1_ValidatingEditor
                'Mostrar pie de totales
                .OptionsView.ShowFooter = True
            End With


            Return True
        Catch ex As System.Exception
            Return True
        End Try
    End Function
    ''' <summary>
    ''' After the user picks a summary type from the footer menu, the "SUMA=" and "SUM=" labels that
    ''' RellenaLista strips are also removed from the new display format.
    ''' </summary>
    Private Sub GridView1_GridMenuItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.GridMenuItemClickEventArgs)
        Try
            If e.MenuType = GridMenuType.Summary Then
                Dim formato As String = e.Column.SummaryItem.DisplayFormat
                formato = formato.Replace("SUMA=", "")
                formato = formato.Replace("SUM=", "")
                e.Column.SummaryItem.DisplayFormat = formato
            End If
        Catch ex As System.Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Custom-paints only the indicator cell whose RowHandle is InvalidRowHandle. The default look
    ''' is drawn first, then a translucent blue fill with alpha 40 of 255, then a blue border.
    ''' </summary>
    Private Sub gridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs)
        Try
            If e.RowHandle = GridControl.InvalidRowHandle Then
                e.Handled = True
                e.Painter.DrawObject(e.Info)
                Dim rect As Rectangle = e.Bounds
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(40, 0, 0, 255)), rect)
                ' DrawRectangle covers width+1 by height+1 pixels, so shrinking by one keeps the
                ' border inside e.Bounds; for a 20 by 18 cell it spans exactly 20 by 18.
                rect.Height -= 1
                rect.Width -= 1
                e.Graphics.DrawRectangle(Pens.Blue, rect)

            End If
        Catch ex As System.Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the value of a name in "name=value" lines. CRLF is normalized to LF before
    ''' splitting, the name must match exactly, and the value is everything after the first "=". For
    ''' "Ancho=120", p=6, Substring(0,5) is "Ancho" and the value is "120"; "Color=Rojo=1" asked for
    ''' "Color" gives "Rojo=1". Unknown names and errors give "".
    ''' </summary>
    Public Shared Function sh_DimeVariable(Variable As String, CadenaTexto As String) As String
        Try
            'Cada línea tiene la forma variable=valor
            CadenaTexto = CadenaTexto.Replace(vbNewLine, vbLf) 'vbNewLine = vbCr & vbLf
            Dim Variables() As String
            Variables = CadenaTexto.Split(vbLf)
            For Each Linea As String In Variables
                Dim p As Integer
                p = InStr(Linea, "=")
                If p > 0 Then
                    If Linea.Substring(0, p - 1) = Variable Then
                        Return Linea.Substring(p)
                    End If
                End If
            Next
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Accede a la carpeta del usuario y al nombre del layout basándose en el tipo y código de lista
    ''' </summary>
    ''' <returns></returns>
    Function DimeArchivoLayout() As String
        'Para cada listado se guarda el layout en la carpeta del usuario
        Dim Archivo As String
        ' Uses the instance's list identifiers and CarpetaLayouts, always with the grid file
        ' prefix rather than the tree list one.
        Archivo = sh_DimeArchivoLayout(TipoLista, CodigoLista, CarpetaLayouts, False)

        Return Archivo

    End Function
    ''' <summary>
    ''' Accede a la carpeta del usuario y al nombre del layout basándose en el tipo y código de lista
    ''' </summary>
    ''' <param name="TipoListado"></param>
    ''' <param name="CodigoListado"></param>
    ''' <returns></returns>
    Public Shared Function sh_DimeArchivoLayout(TipoListado As String, CodigoListado As String, Optional CarpetaLayouts As String = "{UserProgramData}", Optional esTreeList As Boolean = False) As String
        ' Builds the layout path from the folder, StrGrid_ or StrTree_, the type verbatim, the
        ' hash code of the code text and .xml. "{ProgramData}" maps to
        ' SL.Sistema.Carpeta.datosPrograma(True); "", "{UserProgramData}" and "{UserData}" map to
        ' datosUsuario(True); any other value is used as the folder path. An empty type means no
        ' layout file, and "" is returned.
        Try
            'Para cada listado se guarda el layout en la carpeta indicada (por defecto, la del usuario)
            If TipoListado <> "" Then
                Dim Carpeta As String
                Select Case CarpetaLayouts
                    Case "{ProgramData}"
                        Carpeta = SL.Sistema.Carpeta.datosPrograma(True)
                    Case "", "{UserProgramData}", "{UserData}"
                        Carpeta = SL.Sistema.Carpeta.datosUsuario(True)
                    Case Else
                        Carpeta = CarpetaLayouts
                End Select
                Dim Nombre As String
                If esTreeList Then Nombre = "StrTree" Else Nombre = "StrGrid"
                Dim Archivo As String
                ' Only the hash of CodigoListado appears in the name, never the code text itself,
                ' and a negative hash puts a minus sign after the last underscore.
                Archivo = Carpeta & "\" & Nombre & "_" & TipoListado & "_" & CodigoListado.GetHashCode.ToString & ".xml"
                Return Archivo
            Else
                Return ""
            End If
        Catch ex As System.Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Saves under the current list identifiers. The two-argument overload lets VaciarLista save
    ''' under the outgoing list's identifiers.
    ''' </summary>
    Public Function GuardarLayout() As Boolean
        Return XtraGridManager.sh_GuardarLayout(Grid, TipoLista, CodigoLista, CarpetaLayouts)
    End Function
    Public Function GuardarLayout(TipoListado As String, CodigoListado As String) As Boolean
        Return XtraGridManager.sh_GuardarLayout(Grid, TipoListado, CodigoListado, CarpetaLayouts)
    End Function
    Public Function VistaActual() As GridView
        Return XtraGridManager.sh_VistaActual(Grid)
    End Function
    ''' <summary>
    ''' Returns the focused view as GridView; the cast throws if the focused view is of another
    ''' kind.
    ''' </summary>
    Public Shared Function sh_VistaActual(ByRef DXGrid As GridControl) As GridView
        Return DirectCast(DXGrid.FocusedView, GridView)

    End Function
    ''' <summary>
    ''' Writes the focused view's layout to the list's file. Find text and column filters are
    ''' cleared on the live view first, so the user loses them on screen as well. The options keep
    ''' appearance, all column options, visual options and format rules, and columns missing from
    ''' the data are not dropped. Returns False when there is no file name or no view.
    ''' </summary>
    Public Shared Function sh_GuardarLayout(ByRef DXGrid As GridControl, TipoListado As String, CodigoListado As String, Optional CarpetaLayouts As String = "") As Boolean
        'Para cada listado se guarda el layout en la carpeta del usuario
        Try
            Dim Archivo As String
            Archivo = XtraGridManager.sh_DimeArchivoLayout(TipoListado, CodigoListado, CarpetaLayouts)
            If Archivo <> "" Then
                Dim vista As GridView
                vista = sh_VistaActual(DXGrid)
                If vista IsNot Nothing Then
                    'Esto evita que se guarde el filtro 
                    vista.FindFilterText = ""
                    'Esto evita que se guarde el filtro 
                    vista.ClearColumnsFilter()

                    Using Outfile = New StreamWriter(Archivo)
                        Dim options As DevExpress.Utils.OptionsLayoutGrid = New DevExpress.Utils.OptionsLayoutGrid()
                        'New: 2016
                        options.Columns.StoreAppearance = True
                        options.Columns.StoreAllOptions = True
                        options.StoreVisualOptions = True
                        options.Columns.RemoveOldColumns = False
                        options.StoreFormatRules = True
                        vista.SaveLayoutToStream(Outfile.BaseStream, options)
                        Outfile.Close()
                    End Using
                    Return True
                End If
            End If
            Return False
        Catch ex As System.Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Empties the grid through sh_VaciarLista, then deletes the layout file if it exists.
    ''' DarMensaje confirms the deletion only when a file was removed.
    ''' </summary>
    Public Shared Function sh_EliminarLayout(ByRef DXGrid As GridControl, TipoListado As String, CodigoListado As String, Optional CarpetaLayouts As String = "", Optional DarMensaje As Boolean = False) As Boolean
        Try
            sh_VaciarLista(DXGrid)
            Dim Archivo As String
            Archivo = XtraGridManager.sh_DimeArchivoLayout(TipoListado, CodigoListado, CarpetaLayouts)
            If File.Exists(Archivo) Then
                Kill(Archivo)
                If DarMensaje Then SW.Util.DarMensaje("Archivo de configuración eliminado")
            End If
        Catch ex As System.Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Public Function EliminarLayout(Optional DarMensaje As Boolean = False) As Boolean
        Return XtraGridManager.sh_EliminarLayout(Grid, TipoLista, CodigoLista, CarpetaLayouts, DarMensaje)
    End Function
    Public Function RecuperarLayout() As Boolean
        Return sh_RecuperarLayout(Grid, TipoLista, CodigoLista, CarpetaLayouts)
    End Function
    ''' <summary>
    ''' Restores the saved layout into the focused view, then checks the default view's first
    ''' column. An empty caption marks the layout as unusable: it is deleted and False is returned,
    ''' which makes RellenaLista rebuild the list without it. No file name or no file gives True;
    ''' any exception gives False.
    ''' </summary>
    Public Shared Function sh_RecuperarLayout(ByRef DXGrid As GridControl, TipoListado As String, CodigoListado As String, Optional CarpetaLayouts As String = "{UserProgramData}") As Boolean
        'Para cada listado se recupera el layout guardado en la carpeta del usuario
        Try
            Dim Archivo As String
            Archivo = sh_DimeArchivoLayout(TipoListado, CodigoListado, CarpetaLayouts)
            If Archivo <> "" Then
                If File.Exists(Archivo) Then
                    Dim CabeceraHorribleTipo1 As Boolean
                    Using Infile = New StreamReader(Archivo)
                        Dim options As DevExpress.Utils.OptionsLayoutGrid = New DevExpress.Utils.OptionsLayoutGrid()
                        'New: 2016
                        options.Columns.StoreAppearance = True
                        options.Columns.StoreAllOptions = True
                        options.StoreVisualOptions = True
                        options.Columns.RemoveOldColumns = False
                        DXGrid.FocusedView.RestoreLayoutFromStream(Infile.BaseStream, options)
                        ' The check runs after the restore because the bad case shows only once
                        ' the layout has been applied.
                        With DirectCast(DXGrid.DefaultView, DevExpress.XtraGrid.Views.Grid.GridView).Columns
                            If .Count > 0 Then
                                If .Item(0).GetTextCaption = "" OrElse .Item(0).GetCaption = "" Then
                                    'CabeceraHorribleTipo1 = la primera columna no tiene texto de cabecera
                                    'Un layout así no es válido para este grid: se elimina
                                    CabeceraHorribleTipo1 = True
                                End If
                            End If
                        End With
                        Infile.Close()
                    End Using
                    If CabeceraHorribleTipo1 Then
                        sh_EliminarLayout(DXGrid, TipoListado, CodigoListado, CarpetaLayouts, True)
                        Return False
                    Else
                        Return True
                    End If
                End If
            End If
            Return True
        Catch ex As System.Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Makes sure DT exists and has the three string columns Columna, Tipo and Formato; a table
    ''' that already has any columns is left unchanged. Because DT is ByRef, passing the Formatos
    ''' property assigns a new table back to it.
    ''' </summary>
    Public Function CrearFormatos(ByRef DT As DataTable) As Boolean
        Try
            If DT Is Nothing Then
                DT = New DataTable("Formatos")
            End If
            If DT.Columns.Count = 0 Then
                DT.Columns.Add("Columna", GetType(String))
                DT.Columns.Add("Tipo", GetType(String))
                DT.Columns.Add("Formato", GetType(String))
            End If
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    Private Function CrearFormatos() As Boolean
        Return CrearFormatos(Formatos)
    End Function
    ''' <summary>
    ''' Appends one format row with the first letter of the type name as its code: Numerico gives
    ''' "N", Fecha "F" and Personalizado "P". AplicaFormatos reads these on the next first fill.
    ''' </summary>
    Public Function PonFormato(Columna As String, Tipo As TiposFormatos, Formato As String) As Boolean
        Try
            CrearFormatos()
            Formatos.Rows.Add({Columna, Tipo.ToString.Substring(0, 1), Formato})
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unbinds the grid and removes all default-view columns, so the next binding starts with no
    ''' columns.
    ''' </summary>
    Public Shared Function sh_VaciarLista(ByRef DXGrid As GridControl) As Boolean
        Try
            If DXGrid IsNot Nothing Then
                DXGrid.DataSource = Nothing
                'Each column
                DirectCast(DXGrid.DefaultView, GridView).Columns.Clear()
            End If
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Clears the grid before another list is bound. The outgoing list's layout is saved first,
    ''' while its columns still exist, under the stored previous identifiers. Then the grid is
    ''' unbound and the identifiers reset, so the next fill counts as a new list.
    ''' </summary>
    Public Function VaciarLista() As Boolean
        'Para limpiarla y machacar todas las columnas con autogenerate
        Try
            If _HayLista Then
                _HayLista = False
                GuardarLayout(_TipoListaAnterior, _CodigoListaAnterior)
            End If

            If GridV IsNot Nothing Then
                'Each column
                Grid.DataSource = Nothing
                GridV.Columns.Clear()
            End If
            _TipoListaAnterior = ""
            _CodigoListaAnterior = ""
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Color.Black is the off value and detaches the selection painter; any other color leaves
    ''' exactly one painter attached.
    ''' </summary>
    Public Function CambiarColorFondoSeleccion(SelectionBackColor_ As System.Drawing.Color) As Boolean
        Try
            SelectionBackColor = SelectionBackColor_
            If SelectionBackColor = Color.Black Then
                RemoveHandler GridV.RowCellStyle, AddressOf GridView1_RowCellStyle
            Else
                ' Taken off first, so a list filled again keeps a single painter.
                RemoveHandler GridV.RowCellStyle, AddressOf GridView1_RowCellStyle
                AddHandler GridV.RowCellStyle, AddressOf GridView1_RowCellStyle
            End If
        Catch ex As System.Exception
        End Try
    End Function
    ''' <summary>
    ''' Sets the list identifiers before loading, so layout, rules and templates match the new list,
    ''' then parses FormatosXML. An empty string keeps the current Formatos.
    ''' </summary>
    Public Function RellenaLista(TipoListado As String, CodigoListado As String, InstruccionSql As String, FormatosXML As String) As Boolean
        Try
            TipoLista = TipoListado
            CodigoLista = CodigoListado
            PonFormato(FormatosXML)
            Return RellenaLista(InstruccionSql)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same, with the formats given as a table. Passing Nothing clears Formatos, so only the
    ''' numeric defaults apply.
    ''' </summary>
    Public Function RellenaLista(TipoListado As String, CodigoListado As String, InstruccionSql As String, DtFormatos As DataTable) As Boolean
        Try
            TipoLista = TipoListado
            CodigoLista = CodigoListado
            Formatos = DtFormatos
            Return RellenaLista(InstruccionSql)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills Formatos from XML text, first read as a DataSet whose first table is taken, otherwise
    ''' as a single DataTable. A DataSet without tables leaves the empty table made by
    ''' CrearFormatos.
    ''' </summary>
    Public Function PonFormato(CadenaXML_DS_DT As String) As Boolean
        'Carga el tablero de propiedades de columnas (formatos)
        Try
            If CadenaXML_DS_DT = "" Then Return True
            CrearFormatos()
            ' This local DS hides the class's DS property, so the grid's data set is not touched.
            Dim DS As DataSet
            DS = SL.Datos.XML.A_DataSet(CadenaXML_DS_DT)
            If DS Is Nothing Then
                Formatos = SL.Datos.XML.A_DataTable(CadenaXML_DS_DT)
            Else
                If DS.Tables.Count > 0 Then
                    Formatos = DS.Tables(0)
                End If
            End If
            Return True
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Gives each selected cell of the row SelectionBackColor; cells outside the selection keep
    ''' their style.
    ''' </summary>
    Private Sub GridView1_RowCellStyle(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs)
        Try
            Dim columns() As DevExpress.XtraGrid.Columns.GridColumn = GridV.GetSelectedCells(e.RowHandle)
            For Each c As DevExpress.XtraGrid.Columns.GridColumn In columns
                If c Is e.Column Then
                    e.Appearance.BackColor = SelectionBackColor
                    Exit For
                End If
            Next
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns DS as XML text through SL.Datos.XML.A_TextoXML, by default with schema and after
    ''' saving pending changes. The text is produced whether or not the save succeeds.
    ''' </summary>
    Public Function ContenidoXML(Optional ByVal IncluirSchema As Boolean = True, Optional ByVal GrabarCambiosAntes As Boolean = True, Optional ByVal PedirConfirmacionAlGrabar As Boolean = False) As String
        Try
            If GrabarCambiosAntes Then
                GrabarCambios(PedirConfirmacionAlGrabar)
            End If
            Return SL.Datos.XML.A_TextoXML(DS, IncluirSchema)
        Catch ex As System.Exception
            MsgBox(ex.ToString)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Grid is set first because PreparaGridParaLista works through GridV, which reads Grid, and
    ''' the formats are parsed before that. Errors show the exception and leave the manager partly
    ''' set up.
    ''' </summary>
    Public Sub New(ByRef DXGridControl As GridControl, db_ As SW.__DB, Optional TipoListado As String = "", Optional CodigoListado As String = "", Optional FormatosXML As String = "")
        Try
            Grid = DXGridControl
            TipoLista = TipoListado
            CodigoLista = CodigoListado
            _db = db_
            PonFormato(FormatosXML)
            PreparaGridParaLista()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
