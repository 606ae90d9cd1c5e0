' Collects values for a set of variables and substitutes them into text. PreguntarVariables reads
' the variable definitions for one code from a table whose table and column names are held in _tv.
' It turns each row into a field descriptor, shows an editing dialog and keeps the accepted row in
' _drVariables. ReemplazaVariables first asks for inline values marked with ¿¿...?? through input
' boxes, then replaces @@V and @@VS tokens from that stored row. The @@ tokens are only replaced
' after PreguntarVariables has returned True through an OK dialog; before that, only the inline
' prompts are handled.
Imports StrExtensiones

Public Class __Variables
    Private _db As SW.__DB
    ''' <summary>
    ''' Table and column names used both to build the query and to read each row; filled by either
    ''' constructor.
    ''' </summary>
    Private _tv As EvdebexTablaVariables

    ''' <summary>
    ''' An empty description, type or required column name makes PreguntarVariables use a fallback
    ''' instead of reading that column. An empty order column skips the ORDER BY.
    ''' </summary>
    Structure EvdebexTablaVariables
        Dim tabla As String
        Dim campoCodigo As String
        Dim campoVariable As String
        Dim campoDescripcion As String
        Dim campoTipo As String
        Dim campoRequerido As String
        Dim campoFormato As String
        Dim campoValorMinimo As String
        Dim campovalorMaximo As String
        Dim campoOrigen As String
        Dim campoMultiseleccion As String
        Dim campoValoresPosibles As String
        Dim campoValorDefecto As String
        Dim campoOrden As String
    End Structure
    ''' <summary>
    ''' Set only when the dialog is accepted, so it stays Nothing, or keeps its earlier row, after a
    ''' cancel or when no rows are found.
    ''' </summary>
    Private _drVariables As DataRow
    Public ReadOnly Property DrVariables As DataRow
        Get
            Return _drVariables
        End Get
    End Property

    Public ReadOnly Property HayVariables As Boolean
        Get
            If DrVariables Is Nothing Then Return False
            Return True
        End Get
    End Property


    ''' <summary>
    ''' Takes a ready-made set of table and column names.
    ''' </summary>
    Sub New(db_ As SW.__DB, tv_ As EvdebexTablaVariables)
        _db = db_
        _tv = tv_
    End Sub
    ''' <summary>
    ''' Only the table name is required; each column name defaults to a name of the same meaning.
    ''' </summary>
    Sub New(db_ As SW.__DB, tabla_ As String,
             Optional campoCodigo_ As String = "Codigo",
            Optional campoVariable_ As String = "Variable",
            Optional campoDescripcion_ As String = "Descripcion",
            Optional campoTipo_ As String = "Tipo",
            Optional campoRequerido_ As String = "Requerido",
            Optional campoFormato_ As String = "Formato",
            Optional campoValorMinimo_ As String = "ValorMinimo",
            Optional campoValorMaximo_ As String = "ValorMaximo",
            Optional campoOrigen_ As String = "Origen",
            Optional campoMultiseleccion_ As String = "Multiseleccion",
            Optional campoValoresPosibles_ As String = "ValoresPosibles",
            Optional campoValorDefecto_ As String = "ValorDefecto",
            Optional campoOrden_ As String = "Orden"
        )
        _db = db_
        _tv.tabla = tabla_
        _tv.campoCodigo = campoCodigo_
        _tv.campoVariable = campoVariable_
        _tv.campoDescripcion = campoDescripcion_
        _tv.campoTipo = campoTipo_
        _tv.campoRequerido = campoRequerido_
        _tv.campoFormato = campoFormato_
        _tv.campoValorMinimo = campoValorMinimo_
        _tv.campovalorMaximo = campoValorMaximo_
        _tv.campoOrigen = campoOrigen_
        _tv.campoMultiseleccion = campoMultiseleccion_
        _tv.campoValoresPosibles = campoValoresPosibles_
        _tv.campoValorDefecto = campoValorDefecto_
        _tv.campoOrden = campoOrden_
    End Sub
    Public Function PreguntarVariables(codigo As String) As Boolean
        Try
            ' Table and column names are joined into the SQL as given; only the code value is
            ' passed through PonComillas.
            Dim sql = "SELECT * FROM " & _tv.tabla & " WHERE " & _tv.campoCodigo & "=" & _db.SQL.PonComillas(codigo)
            If _tv.campoOrden <> "" Then sql += " ORDER BY " & _tv.campoOrden
            Dim dtVariables = _db.DataTable(sql, Nothing, "Table", False)
            ' With no matching rows, no dialog is shown and the method returns True further down,
            ' leaving DrVariables unchanged.
            If Not dtVariables Is Nothing AndAlso dtVariables.Rows.Count > 0 Then

                Dim nCampos = dtVariables.Rows.Count
                ' One field descriptor per variable row, in query order, so the dialog lists the
                ' fields in the order column's order.
                Dim dfVariables(nCampos - 1) As SL.__DB.__Info.EvdebexCampos
                For v = 0 To nCampos - 1

                    Dim drVariable = dtVariables.Rows(v)
                    With dfVariables(v)
                        .campo = drVariable(_tv.campoVariable).ToString()
                        ' Without a description column, the variable name doubles as title and
                        ' description.
                        If String.IsNullOrWhiteSpace(_tv.campoDescripcion) Then
                            .titulo = .campo
                            .descripcion = .campo
                        Else
                            .titulo = drVariable(_tv.campoDescripcion).ToString()
                            .descripcion = drVariable(_tv.campoDescripcion).ToString()
                        End If
                        Dim tipo As String
                        ' The type text is uppercased, so "fecha" and "Fecha" both match FECHA;
                        ' with no type column it is empty and falls to Case Else.
                        If String.IsNullOrWhiteSpace(_tv.campoTipo) Then tipo = "" Else tipo = drVariable(_tv.campoTipo).ToString.ToUpper()
                        Select Case tipo
                            Case "F", "FECHA", "DATE", "DATETIME", "D"
                                .dataType = "datetime"
                            Case "B", "BIT", "CHECK", "CH", "BOOL", "BOOLEAN"
                                .dataType = "bit"
                            Case "N", "NUMERO", "NÚMERO", "SINGLE", "FLOAT", "DOUBLE", "L", "LONG", "I", "INT", "INTEGER", "DEC", "DECIMAL"
                                ' Numeric codes are narrowed by a second match on the same value,
                                ' e.g. "Long" becomes int, "Dec" becomes decimal and "N" or
                                ' "Double" becomes float.
                                Select Case drVariable(_tv.campoTipo).ToString.ToUpper()
                                    Case "I", "INT", "INTEGER", "L", "LONG"
                                        .dataType = "int"
                                    Case "DEC", "DECIMAL"
                                        .dataType = "decimal"
                                    Case Else
                                        .dataType = "float"
                                End Select
                            Case "M", "MEMO", "TEXT"
                                .dataType = "text"
                            ' Any unrecognised or empty type becomes varchar with a TextBox
                            ' editor.
                            Case Else
                                .dataType = "varchar"
                                .tipoEditor = "TextBox"
                        End Select
                        ' The SQL type is derived from dataType alone, with sizes passed as zero.
                        .tipoSQL = SL.Datos.TipoSqlDadoDataType(.dataType, 0, 0, 0, _db.UsarTiposOracle, .tipoBasico)
                        ' A true value in the required column forbids nulls; with no such column
                        ' every field accepts nulls.
                        If String.IsNullOrWhiteSpace(_tv.campoRequerido) Then
                            .admiteNulos = True
                        Else
                            If _db.A_Boolean(drVariable(_tv.campoRequerido)) Then
                                .admiteNulos = False
                            Else
                                .admiteNulos = True
                            End If
                        End If

                        ' Unlike description, type and required, these columns are read without
                        ' checking for an empty name, so each must name an existing column.
                        Dim formato = drVariable(_tv.campoFormato).ToString()
                        Dim vminimo = drVariable(_tv.campoValorMinimo).ToString()
                        Dim vmaximo = drVariable(_tv.campovalorMaximo).ToString()
                        Dim vposibles = drVariable(_tv.campoValoresPosibles).ToString()
                        Dim vdefecto = drVariable(_tv.campoValorDefecto).ToString()
                        .sql = drVariable(_tv.campoOrigen).ToString()
                        .valorDefecto = vdefecto
                        .valoresPosibles = vposibles
                        ' A non-empty list of possible values switches the editor to ComboBox,
                        ' overriding the TextBox set for text fields.
                        If .valoresPosibles <> "" Then .tipoEditor = "ComboBox"
                    End With
                Next
                Using nuevoForm = New FEdicion(_db, "Variables", "Variables", "*", "", dfVariables, Nothing, "", True, True, True)


                ' Accepting stores the edited values and returns True; cancelling returns False.
                If nuevoForm.ShowDialog() = DialogResult.OK Then
                    _drVariables = nuevoForm.strLayout.DrValores
                    Return True
                End If
                End Using
                Return False
            End If
            Return True
        Catch e As Exception
            ' Any failure is rethrown wrapped, with the original exception as its inner exception.
            Throw New Exception("Error cargando variables", e)
        End Try
    End Function

    Public Function ReemplazaVariables(cadenaTexto As String, Optional formatoFechas As String = "") As String
        Try
            Dim res = cadenaTexto
            If Trim(res) <> "" Then
                ' InStr is 1-based. The first ¿¿ is paired with the first ?? in the whole string,
                ' and a prompt is only handled if that ?? comes after it.
                Dim i1 = InStr(res, "¿¿")
                If i1 > 0 Then
                    Dim i2 = InStr(res, "??")
                    If i2 > i1 Then
                        Dim pi As String
                        ' Example: "A¿¿Nombre??B" gives i1=2 and i2=10, so pi="A",
                        ' pd=Right(res,12-10-1)="B", and the prompt text is Mid(res,4,6)="Nombre".
                        If i1 = 1 Then pi = "" Else pi = Left(res, i1 - 1)
                        Dim pd As String = Right(res, Len(res) - i2 - 1)
                        res = Mid(res, i1 + 2, i2 - i1 - 2)
                        ' Shows the normal cursor while input boxes are open; the wait cursor is
                        ' set again after the answer.
                        Cursor.Current = Cursors.Default
                        ' The date prompt repeats until a valid date is entered. An empty answer
                        ' replaces the marker with nothing.
                        If (InStr(res, "{FECHA}") > 0) Then
                            Dim resValor As String
                            res = res.Replace("{FECHA}", "")
                            Do
                                resValor = InputBox(res)
                                If resValor = "" Then res = "" : Exit Do
                                If IsDate(resValor) Then
                                    res = _db.SQL.A_Fecha(CDate(DateValue(resValor)), False)
                                    Exit Do
                                End If
                                MsgBox("Fecha incorrecta." & vbLf & resValor)
                            Loop
                        ElseIf (InStr(res, "{NUMERO}") > 0) Then
                            Dim resvalor As String
                            res = res.Replace("{NUMERO}", "")
                            resValor = InputBox(res)
                            ' The answer is converted with the A_Double extension and formatted
                            ' with an empty format string.
                            res = Format(resValor.A_Double(), "")
                        Else
                            Dim resValor As String
                            ' Any prompt without {FECHA} or {NUMERO} is treated as text; {TEXTO}
                            ' is removed if present and the raw answer is inserted.
                            res = res.Replace("{TEXTO}", "")
                            resValor = InputBox(res)
                            res = resValor
                        End If
                        Cursor.Current = Cursors.WaitCursor
                        Dim elTexto = pi & res & pd
                        ' The rebuilt text is processed again, so each ¿¿...?? pair is asked in
                        ' turn. This stops once no ¿¿ is followed by a ??.
                        res = ReemplazaVariables(elTexto, formatoFechas)
                    End If
                End If

            End If
            ' Token replacement only runs after a dialog has been accepted.
            If Not DrVariables Is Nothing Then
                Dim tabla = DrVariables.Table
                Dim nCampos = tabla.Columns.Count
                For c = 1 To nCampos
                    ' For a column named Fecha the tokens are @@VFecha@@ for the display value and
                    ' @@VSFecha@@ for the SQL literal. A column named SFecha would produce the
                    ' same text as Fecha's SQL token, and the first column in order replaces it.
                    Dim nCampo1 = "@@V" & tabla.Columns(c - 1).ColumnName & "@@"
                    Dim nCampo2 = "@@VS" & tabla.Columns(c - 1).ColumnName & "@@"
                    Dim i1 = InStr(res, nCampo1)
                    Dim i2 = InStr(res, nCampo2)
                    If i1 > 0 Or i2 > 0 Then
                        Dim vr = ""
                        Dim valor = DrVariables(c - 1).ToString
                        Dim valorSQL As String
                        ' A null value has type DBNull rather than DateTime, so it goes to the
                        ' text branch with an empty value.
                        If DrVariables(c - 1).GetType Is Type.GetType("System.DateTime") Then
                            If IsDate(DrVariables(c - 1)) Then
                                valorSQL = _db.SQL.A_Fecha(CDate(DrVariables(c - 1)), True)
                                ' An empty format gives the SQL literal with time for both tokens.
                                ' "SQL" leaves out the time and "SQL_H" keeps it. Any other value
                                ' is used as a .NET date format, e.g. "dd/MM/yyyy".
                                Select Case formatoFechas
                                    Case ""
                                        valor = valorSQL
                                    Case "SQL"
                                        valor = _db.SQL.A_Fecha(CDate(DrVariables(c - 1)), False)
                                    Case "SQL_H"
                                        valor = _db.SQL.A_Fecha(CDate(DrVariables(c - 1)), True)
                                    Case Else
                                        valor = Format(CDate(DrVariables(c - 1)), formatoFechas)
                                End Select
                            Else
                                valor = ""
                                valorSQL = "NULL"
                            End If
                        ElseIf DrVariables(c - 1).GetType Is Type.GetType("System.Int32") Then
                            ' Integers go into the SQL token unquoted, as their plain string.
                            valorSQL = valor
                        ElseIf DrVariables(c - 1).GetType Is Type.GetType("System.Double") Then
                            valorSQL = _db.SQL.FormateaValor(valor, SL.Datos.TiposBasicos.tNumerico)
                        ElseIf DrVariables(c - 1).GetType Is Type.GetType("System.Decimal") Then
                            valorSQL = _db.SQL.FormateaValor(valor, SL.Datos.TiposBasicos.tNumerico)
                        ElseIf DrVariables(c - 1).GetType Is Type.GetType("System.Boolean") Then
                            valorSQL = _db.SQL.FormateaValor(valor, SL.Datos.TiposBasicos.tLogico)
                        Else
                            valorSQL = _db.SQL.FormateaValor(valor, SL.Datos.TiposBasicos.tTexto)
                        End If
                        ' Replace substitutes every occurrence of the token, not just the first
                        ' one found.
                        If i1 > 0 Then res = res.Replace(nCampo1, valor)
                        If i2 > 0 Then res = res.Replace(nCampo2, valorSQL)

                    End If
                Next
            End If
            Return res
        Catch e As Exception
            ' Unlike PreguntarVariables, errors here are shown to the user and an empty string is
            ' returned instead of being thrown.
            SW.Util.MostrarError(e, "")
            Return ""
        End Try
    End Function
End Class
