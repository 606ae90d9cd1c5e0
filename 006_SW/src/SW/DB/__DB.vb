Imports System.Runtime.CompilerServices

Namespace SW

    ''' <summary>The database connection of the windows layer: SL.__DB plus the members that fill or open windows. Errors are shown with SW.Util.MostrarError.</summary>
    Partial Public Class __DB
        Inherits SL.__DB

        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(tipo As TiposConexion, cadena As String, Optional nombre As String = "", Optional diccionario As SW.__Diccionario = Nothing,
                       Optional usuario As String = "", Optional password As String = "", Optional commandTimeout As Integer = 30, Optional empresa As String = "")
            MyBase.New(tipo, cadena, nombre, diccionario, usuario, password, commandTimeout, empresa)
        End Sub

        Protected Overrides Sub MostrarErrorSql(ex As Exception, sql As String)
            MyBase.MostrarErrorSql(ex, sql)
            SW.Util.MostrarError(ex, sql)
        End Sub

        ''' <summary>Items of a ComboBox, or of an editor that keeps them in Properties.Items.</summary>
        Private Shared Function Items(combo As Object) As IList
            If TypeOf combo Is ComboBox Then Return CType(combo, ComboBox).Items
            If TypeOf combo Is ToolStripComboBox Then Return CType(combo, ToolStripComboBox).Items
            Return CType(combo.Properties.Items, IList)
        End Function

#Region "Lists and combos"
        ''' <summary>
        ''' Fills a ListView with the rows of a query (see SW.Form.Control.LV.RellenaLV); datos
        ''' receives the table. Returns the number of rows.
        ''' </summary>
        Public Function LV_Rellenar(lv As ListView, sql As String, Optional ByRef datos As DataTable = Nothing, Optional columnas As SW.Form.Control.LV.PropiedadesColumnas() = Nothing,
                                    Optional limpiar As Boolean = True, Optional anchoMinimo As Integer = 0, Optional ajustarAnchos As Boolean = True, Optional agregar As Boolean = False) As Integer
            datos = DataTable(sql)
            If datos Is Nothing Then
                If Not agregar Then lv.Items.Clear()
                Return 0
            End If
            Return SW.Form.Control.LV.RellenaLV(lv, datos, columnas, limpiar, anchoMinimo, ajustarAnchos, agregar)
        End Function

        ''' <summary>
        ''' Fills a combo with the rows of a query: the first column padded to ancho characters,
        ''' then the other columns (so VCad gives back the code). lineaEnBlanco adds an empty first item.
        ''' </summary>
        Public Function Combo_Rellenar(sql As String, combo As Object, Optional ancho As Integer = 0, Optional lineaEnBlanco As Boolean = False) As Boolean
            Dim dt As DataTable = DataTable(sql)
            If dt Is Nothing Then Return False
            Dim l As IList = Items(combo)
            l.Clear()
            If lineaEnBlanco Then l.Add("")
            For Each r As DataRow In dt.Rows
                Dim s As String = A_Texto(r(0))
                If dt.Columns.Count > 1 Then s = s.PadRight(ancho) & " " & String.Join(" ", r.ItemArray.Skip(1).Select(Function(v) A_Texto(v)))
                l.Add(s.TrimEnd)
            Next
            Return True
        End Function

        ''' <summary>Fills a combo with the names of the connection types (with an empty first item when asked).</summary>
        Public Shared Sub __ComboRellenarTipoConexion(combo As Object, Optional lineaEnBlanco As Boolean = False)
            Dim l As IList = Items(combo)
            l.Clear()
            If lineaEnBlanco Then l.Add("")
            For Each n In {"SqlServer", "SQLite", "OleDb", "Odbc", "Access", "Oracle", "MySql"}
                l.Add(n)
            Next
        End Sub

        Private ReadOnly _adaptadores As New ConditionalWeakTable(Of DataSet, IDbDataAdapter)

        ''' <summary>Shows the rows of a query in a grid; ds keeps them for DataGr_GrabaCambios.</summary>
        Public Function DataGr_RellenaLista(grid As DataGridView, ByRef ds As DataSet, sql As String) As Boolean
            Dim adaptador As IDbDataAdapter = Nothing
            ds = DataSet(sql, adaptador)
            If ds Is Nothing OrElse ds.Tables.Count = 0 Then Return False
            _adaptadores.Remove(ds)
            _adaptadores.Add(ds, adaptador)
            AddHandler ds.Tables(0).ColumnChanging, AddressOf VacioEsNulo
            grid.DataSource = ds.Tables(0)
            Return True
        End Function

        ''' <summary>"" written into a cell of a column that is not text leaves it without value (DBNull), as an emptied cell is stored.</summary>
        Private Shared Sub VacioEsNulo(sender As Object, e As DataColumnChangeEventArgs)
            If "".Equals(e.ProposedValue) AndAlso e.Column.DataType IsNot GetType(String) Then e.ProposedValue = DBNull.Value
        End Sub

        ''' <summary>Writes back the edits made in a grid filled by DataGr_RellenaLista.</summary>
        Public Function DataGr_GrabaCambios(grid As DataGridView, ds As DataSet, Optional pedirConfirmacion As Boolean = False) As Boolean
            If ds Is Nothing Then Return False
            If grid IsNot Nothing Then
                grid.EndEdit()
                If grid.DataSource IsNot Nothing AndAlso grid.BindingContext IsNot Nothing Then grid.BindingContext(grid.DataSource, grid.DataMember).EndCurrentEdit()   ' the row being edited too
            End If
            Dim adaptador As IDbDataAdapter = Nothing
            If Not _adaptadores.TryGetValue(ds, adaptador) Then Return False
            Return DataSetAplicarCambios(ds, adaptador, pedirConfirmacion)
        End Function
#End Region

#Region "Selection windows"
        ''' <summary>
        ''' Shows rows in a selection window. The result holds, for each chosen row, its first
        ''' columnas columns (all when 0) joined by sepCampos, rows joined by sepFilas; "" when
        ''' cancelled. camposMostrar limits the columns shown; valorInicial starts the filter.
        ''' </summary>
        Public Shared Function __WPantalla_Seleccion(datos As Object, Optional titulo As String = "", Optional camposMostrar As String = "", Optional valorInicial As String = "",
                                                     Optional multiSeleccion As Boolean = False, Optional columnas As Integer = 0, Optional sepCampos As String = "~",
                                                     Optional sepFilas As String = ";", Optional x As Integer = 0, Optional y As Integer = 0, Optional maxFilas As Integer = 2000,
                                                     Optional maximizar As Boolean = False) As String
            Dim dt As DataTable = If(TypeOf datos Is DataView, CType(datos, DataView).ToTable, TryCast(datos, DataTable))
            If dt Is Nothing Then Return ""
            If camposMostrar <> "" Then
                Dim nombres = camposMostrar.Split(","c).Select(Function(c) c.Trim.Substring(c.Trim.LastIndexOf("."c) + 1)).Where(Function(c) dt.Columns.Contains(c)).ToArray
                If nombres.Length > 0 Then dt = New DataView(dt).ToTable(False, nombres)
            End If
            Using f As New FSeleccion(dt, titulo, valorInicial, multiSeleccion)
                If x > 0 OrElse y > 0 Then f.StartPosition = FormStartPosition.Manual : f.Location = New Point(x, y)
                If maximizar Then f.WindowState = FormWindowState.Maximized
                If f.ShowDialog() <> DialogResult.OK Then Return ""
                Dim n As Integer = If(columnas <= 0, dt.Columns.Count, Math.Min(columnas, dt.Columns.Count))
                Return String.Join(sepFilas, f.Filas.Select(Function(r) String.Join(sepCampos, r.ItemArray.Take(n).Select(Function(v) __A_Texto(v)))))
            End Using
        End Function

        ''' <summary>The selection window over a query (see __WPantalla_Seleccion).</summary>
        Public Function WPantalla_Seleccion(sql As String, Optional titulo As String = "", Optional camposMostrar As String = "", Optional valorInicial As String = "",
                                            Optional multiSeleccion As Boolean = False, Optional columnas As Integer = 0, Optional sepCampos As String = "~",
                                            Optional sepFilas As String = ";", Optional x As Integer = 0, Optional y As Integer = 0, Optional maxFilas As Integer = 2000,
                                            Optional maximizar As Boolean = False) As String
            Dim dt As DataTable = DataTable(sql)
            If dt Is Nothing Then Return ""
            Return __WPantalla_Seleccion(dt, titulo, camposMostrar, valorInicial, multiSeleccion, columnas, sepCampos, sepFilas, x, y, maxFilas, maximizar)
        End Function

        ''' <summary>The selection window over SELECT campos FROM tablas WHERE condicion ORDER BY orden; filtro is matched (LIKE) against camposFiltro.</summary>
        Public Function WPantalla_Seleccion(campos As String, tablas As String, Optional condicion As String = "", Optional agrupacion As String = "", Optional orden As String = "",
                                            Optional camposFiltro As String = "", Optional filtro As String = "", Optional titulo As String = "", Optional multiSeleccion As Boolean = True,
                                            Optional columnas As Integer = 1, Optional sepCampos As String = "~", Optional sepFilas As String = ";",
                                            Optional x As Integer = 0, Optional y As Integer = 0, Optional maxFilas As Integer = 2000, Optional maximizar As Boolean = False) As String
            Dim where As New List(Of String)
            If Not String.IsNullOrWhiteSpace(condicion) Then where.Add("(" & condicion & ")")
            If Not String.IsNullOrWhiteSpace(filtro) AndAlso Not String.IsNullOrWhiteSpace(camposFiltro) Then
                where.Add("(" & String.Join(" OR ", camposFiltro.Split(","c).Select(Function(c) c.Trim & " LIKE " & SQL.PonComillas(SQL.comodin & filtro & SQL.comodin))) & ")")
            End If
            Dim s As String = "SELECT " & If(maxFilas > 0 AndAlso TipoConexion = TiposConexion.SqlServer, "TOP " & maxFilas & " ", "") & campos & " FROM " & tablas &
                              If(where.Count > 0, " WHERE " & String.Join(" AND ", where), "") &
                              If(String.IsNullOrWhiteSpace(agrupacion), "", " GROUP BY " & agrupacion) &
                              If(String.IsNullOrWhiteSpace(orden), "", " ORDER BY " & orden)
            Return WPantalla_Seleccion(s, titulo, "", "", multiSeleccion, columnas, sepCampos, sepFilas, x, y, maxFilas, maximizar)
        End Function

        ''' <summary>Picks one row of a query: returns its first column ("" when cancelled); nombre receives its second.</summary>
        Public Function WPantalla_SeleccionarUnDato(sql As String, Optional titulo As String = "", Optional ByRef nombre As String = "") As String
            Return Seleccionar(sql, titulo, False, nombre)
        End Function

        ''' <summary>Picks rows of a query: returns their first column comma separated; nombre receives their second.</summary>
        Public Function WPantalla_SeleccionarDatos(sql As String, Optional titulo As String = "", Optional ByRef nombre As String = "") As String
            Return Seleccionar(sql, titulo, True, nombre)
        End Function

        Private Function Seleccionar(sql As String, titulo As String, multi As Boolean, ByRef nombre As String) As String
            nombre = ""
            Dim dt As DataTable = DataTable(sql)
            If dt Is Nothing Then Return ""
            Using f As New FSeleccion(dt, titulo, "", multi)
                If f.ShowDialog() <> DialogResult.OK Then Return ""
                If dt.Columns.Count > 1 Then nombre = String.Join(",", f.Filas.Select(Function(r) A_Texto(r(1))))
                Return String.Join(",", f.Filas.Select(Function(r) A_Texto(r(0))))
            End Using
        End Function

        ''' <summary>Picks columns of the tables given (separated by ';' or ',', each with its alias if any): "alias.campo" ("tabla.campo" without alias) when several tables, else "campo"; several comma separated.</summary>
        Public Function WPantalla_SeleccionarCampos2(tablas As String, Optional multiSeleccion As Boolean = False) As String
            Dim dt As New DataTable
            dt.Columns.Add("Campo") : dt.Columns.Add("Tabla") : dt.Columns.Add("Tipo")
            Dim lista = If(tablas, "").Split(";"c, ","c).Select(Function(t) t.Trim).Where(Function(t) t <> "").ToList
            For Each t In lista
                Dim partes = t.Split(" "c)
                Dim c As DataTable = Info.DimeCampos(partes(0))
                If c Is Nothing Then Continue For
                For Each r As DataRow In c.Rows
                    dt.Rows.Add(If(lista.Count > 1, partes.Last & "." & r(0).ToString, r(0).ToString), t, r(1))
                Next
            Next
            Return __WPantalla_Seleccion(dt, "Seleccione campo", "", "", multiSeleccion, 1, "", ",")
        End Function

        ''' <summary>Picks a connection (type, connection string, name); Nothing when cancelled. The caller connects it (Conectar tells a failed connection).</summary>
        Public Shared Function __WPantalla_SeleccionarCnx() As __DB
            Using f As New FDbSeleccionarCnx
                If f.ShowDialog() <> DialogResult.OK Then Return Nothing
                Return New __DB(f.z_TipoCnx, f.z_CadenaConexion, f.z_Nombre)
            End Using
        End Function

        ''' <summary>Opens the window that inserts rows pasted from a spreadsheet.</summary>
        Public Sub WPantalla_InsertarRegistrosPegando()
            Using f As New FInsertarRegistros(Me)
                f.ShowDialog()
            End Using
        End Sub
#End Region

#Region "Questions"
        ''' <summary>Asks a value for each @@Name@@ of a statement (other than @@V@@) and puts it in as an SQL literal. "" when cancelled.</summary>
        Public Shared Function __PreguntarVariablesInstruccionSql(sql As String, Optional tipo As TiposConexion = TiposConexion.SqlServer) As String
            If String.IsNullOrEmpty(sql) Then Return ""
            Dim db As New SL.__DB(tipo, "")
            For Each m As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(sql, "@@(\w+)@@")
                Dim nombre As String = m.Groups(1).Value
                If nombre = "V" OrElse Not sql.Contains(m.Value) Then Continue For
                Dim valor As String = ""
                If Not SW.Util.StrInputBox(nombre & ":", valor, False, False, "Variable") Then Return ""
                sql = sql.Replace(m.Value, If(IsNumeric(valor), SL.__DB.__SQL.__A_Numero(valor), If(IsDate(valor), db.SQL.A_Fecha(CDate(valor)), db.SQL.PonComillas(valor))))
            Next
            Return sql
        End Function

        Public Function PreguntarVariablesInstruccionSql(sql As String) As String
            Return __PreguntarVariablesInstruccionSql(sql, TipoConexion)
        End Function

        ''' <summary>
        ''' Sets campo of tabla to one value in the rows of seleccion (found by campoId): the value
        ''' given, or the one asked for (valorDefecto first shown). label shows the progress.
        ''' Returns the rows changed.
        ''' </summary>
        Public Function CambiarValorCampo(seleccion As DataTable, tabla As String, campo As String, Optional denominacion As String = "", Optional confirmar As Boolean = False,
                                          Optional valorDado As String = "", Optional valorDefecto As String = "", Optional campoId As String = "ID", Optional label As Label = Nothing) As Integer
            If seleccion Is Nothing OrElse seleccion.Rows.Count = 0 Then Return 0
            Dim valor As String = valorDado
            If valor = "" Then
                valor = valorDefecto
                If Not SW.Util.StrInputBox("Nuevo valor de " & If(denominacion = "", campo, denominacion) & ":", valor, False, False, tabla, True) Then Return 0
            End If
            If confirmar AndAlso MsgBox("¿Cambiar " & If(denominacion = "", campo, denominacion) & " a '" & valor & "' en " & seleccion.Rows.Count & " registros?",
                                        MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Return 0
            Dim literal As String = Info.FormateaValor(tabla, campo, valor, True, True)
            Dim n As Integer = 0
            For Each r As DataRow In seleccion.Rows
                n += EjecutarSql("UPDATE " & tabla & " SET " & campo & "=" & literal & " WHERE " & String.Join(" AND ", campoId.Split(","c).Select(Function(c) c.Trim & "=" & SQL.FormateaValor(r(c.Trim)))))
                If label IsNot Nothing Then label.Text = n & " / " & seleccion.Rows.Count : label.Refresh()
            Next
            Return n
        End Function
#End Region

    End Class

End Namespace
