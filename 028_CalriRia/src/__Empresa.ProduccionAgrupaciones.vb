' Groups of production elements, identified by an SSCC that names either a box (CODCAJA) or a
' pallet (COD_PALET), are detached, listed and edited here. The work is done through SQL on the
' elements table and TB_PALET_EAN, and through modal XF_PesoBrutoPalet dialogs.
' DesasignarAgrupacion and DimeElementos reduce the incoming code to 18 characters first, and when
' the grouping kind is undefined they try both box and pallet. CambiarTipoPalet and
' WinPreguntarNumeroPalets spread a pallet count over the ELEM_RECEPCION rows of one pallet,
' handing each row change to ProduccionElementos.CambiarNumeroPalets. Every Win* method disposes
' its dialog in Finally and reports exceptions through MostrarError instead of letting them
' escape.
Imports SW
Imports StrExtensiones

Partial Public Class __Core

    Partial Public Class __Empresa

        Partial Public Class __ProduccionAgrupaciones

            ''' <summary>
            ''' Desasigna el código de agrupación de su ubiaciones en la tabla que se pasa como a parámetro
            ''' </summary>
            ''' <param name="SSCC">Código de Agrupación</param>
            ''' <param name="Tabla">Nombre de la Tabla (si no se indica, se usa la tabla de Produccion)</param>
            ''' <returns>true si todo va bien</returns>
            Public Function DesasignarAgrupacion(sscc As String, Optional ByRef tipoAgrupacion As TipoAgrupaciones = TipoAgrupaciones.SinDefinir, Optional Tabla As String = "") As Boolean
                ' An empty table name falls back to TablaElementos, so every branch and every
                ' recursive call below works on the same table.
                If Tabla = "" Then Tabla = Me.TablaElementos
                If sscc = "" Then
                    DarMensaje("SSCC no indicado")
                    Return False
                ElseIf sscc.Length > 20 Then
                    ' Codes longer than 20 characters are treated as full barcode strings.
                    ' DimeDatos fills these ByRef outputs, only the box code Caja is used, and it
                    ' is passed back through this method so it goes through the length checks
                    ' again.
                    Dim Caja As String = ""
                    Dim Articulo As String = ""
                    Dim Partida As String = ""
                    Dim Caducidad As String = ""
                    Dim digitoControl As String = ""
                    Dim Cantidad As Decimal = 0
                    Dim Peso As Double = 0
                    Dim Lote As String = ""
                    Dim FechaMinima As String = ""
                    Dim FechaMaxima As String = ""
                    Dim FechaEnvasado As String = ""
                    Dim FechaFabricacion As String = ""
                    Dim CodPal As String = ""
                    Dim Palet As String = ""

                    Dim gestorEAN = _core.Empresa.Produccion.Ean128
                    ' If parsing fails, the message is shown and control falls through to the
                    ' final Return False.
                    If gestorEAN.DimeDatos(sscc, Caja, Articulo, Partida, Caducidad, digitoControl, "", "", Cantidad, Peso, Lote, FechaMinima, FechaMaxima, FechaEnvasado, FechaFabricacion, CodPal, Palet, "", "", "", "", "") = True Then
                        Return DesasignarAgrupacion(Caja, tipoAgrupacion, Tabla)
                    Else
                        DarMensaje("SSCC Incorrecto:" + sscc)
                    End If
                ElseIf sscc.Length = 20 Then
                    ' A 20-character code is taken as the 18-character SSCC behind a two-character
                    ' application identifier. The first two characters are dropped without
                    ' checking them, whereas DimeElementos requires them to be "00".
                    Return DesasignarAgrupacion(sscc.Substring(2), tipoAgrupacion, Tabla)
                ElseIf sscc.Length = 18 Then
                    'Selecciona el nombre de campo en el que se hace la búsqueda
                    'en función de la opción seleccionada
                    Dim strSQL As String
                    ' Only codes of exactly 18 characters reach this UPDATE; 19 characters or
                    ' fewer than 18 go to the error message.
                    strSQL = "UPDATE " + Tabla + " SET"

                    Select Case tipoAgrupacion
                        Case TipoAgrupaciones.Caja
                            strSQL = strSQL + " CODCAJA=NULL WHERE CODCAJA=" + sscc.SQL_EntreComillas("'")
                        Case TipoAgrupaciones.Palet
                            strSQL = strSQL + " COD_PALET=NULL WHERE COD_PALET=" + sscc.SQL_EntreComillas("'")
                        ' With the kind undefined, both columns are cleared: the box call's result
                        ' is discarded and the pallet call's result is returned. The ByRef
                        ' tipoAgrupacion is never written back by this method.
                        Case Else
                            'No sabe si de caja o de palet
                            DesasignarAgrupacion(sscc, TipoAgrupaciones.Caja, Tabla)
                            Return DesasignarAgrupacion(sscc, TipoAgrupaciones.Palet, Tabla)
                    End Select

                    ' The affected-row count is not checked, so True is returned once the
                    ' statement runs, even if no element held that code.
                    _core.dbE.EjecutarSql(strSQL, False)
                    Return True
                Else
                    DarMensaje("SSCC INCORRECTO:" + sscc)
                End If

                Return False
            End Function

            ''' <summary>
            ''' Devuelve los elementos que forman parte de una agrupación (palet o caja)
            ''' </summary>
            ''' <param name="CodAgrupacion">String</param>
            ''' <param name="TipoAgrupacion">String que acepta los valores "PALET", "CAJA" o "AUTO". Si es "AUTO", el parámetro se rellena con la opción elegida</param>
            ''' <returns></returns>
            Function DimeElementos(CodAgrupacion As String, Optional ByRef TipoAgrupacion As TipoAgrupaciones = TipoAgrupaciones.SinDefinir, Optional ByVal tabla As String = "", Optional campos As String = "ID") As DataTable
                ' CodAgrupacion is ByVal, so trimming the prefix below does not change the
                ' caller's string.
                If tabla = "" Then tabla = Me.TablaElementos
                If CodAgrupacion = "" Then Return Nothing
                ' A 20-character code starting with "00" is reduced to its last 18 characters; any
                ' other length is queried exactly as given.
                If CodAgrupacion.Length = 20 AndAlso CodAgrupacion.Substring(0, 2) = "00" Then CodAgrupacion = CodAgrupacion.Substring(2)
                Dim strSql As String
                ' campos goes verbatim into the column list and is ID by default.
                strSql = "SELECT " + campos + " FROM " + tabla

                Select Case TipoAgrupacion
                    Case TipoAgrupaciones.Caja
                        strSql = strSql + " WHERE CODCAJA=" + db.SQL.PonComillas(CodAgrupacion)
                        Return db.DataTable(strSql, Nothing, "Table", False)
                    Case TipoAgrupaciones.Palet
                        strSql = strSql + " WHERE COD_PALET=" + db.SQL.PonComillas(CodAgrupacion)
                        Return db.DataTable(strSql, Nothing, "Table", False)
                    Case Else
                        ' With an undefined kind, pallet is tried before box, and the first
                        ' non-empty result wins and is written back through the ByRef
                        ' TipoAgrupacion. For example, a code present in both columns reports
                        ' Palet.
                        Dim dtElem As DataTable

                        dtElem = DimeElementos(CodAgrupacion, TipoAgrupaciones.Palet, tabla, campos)
                        If dtElem IsNot Nothing AndAlso dtElem.Rows.Count > 0 Then
                            TipoAgrupacion = TipoAgrupaciones.Palet
                            Return dtElem
                        End If

                        dtElem = DimeElementos(CodAgrupacion, TipoAgrupaciones.Caja, tabla, campos)
                        If dtElem IsNot Nothing AndAlso dtElem.Rows.Count > 0 Then
                            TipoAgrupacion = TipoAgrupaciones.Caja
                            Return dtElem
                        End If
                End Select

                ' Nothing covers both an empty code and an automatic search that found no rows,
                ' while an explicit kind returns whatever the query gives, possibly an empty
                ' table.
                Return Nothing
            End Function

            Public Function WinPantallaEditar(SSCC As String) As Boolean
                Dim xf As XF_PesoBrutoPalet = Nothing
                Try
                    ' The function returns True whenever the dialog opens and closes without an
                    ' exception, however the user closed it; Finally disposes the form on every
                    ' path.
                    xf = New XF_PesoBrutoPalet(_core, SSCC, XF_PesoBrutoPalet.Acciones.EditarPalet, "", "")
                    xf.ShowDialog()

                    WinPantallaEditar = True
                Catch ex As Exception
                    MostrarError(ex, "")
                    WinPantallaEditar = False
                Finally
                    If xf IsNot Nothing Then xf.Dispose()
                End Try

            End Function


            ''' <summary>
            ''' Cambia el tipo de palet en un palet. Si hay mezcla de tipos, los va pasando de uno en uno
            ''' </summary>
            ''' <param name="sscc"></param>
            ''' <param name="tipoPalet"></param>
            ''' <returns></returns>
            Public Function CambiarTipoPalet(sscc As String, tipoPalet As String, numero As Integer) As Boolean

                Dim sql As String
                ' Rows come ordered by TipoPalet, then by count, both descending, so row 0 is the
                ' row with the highest count within the greatest type, and it takes the surplus
                ' below.
                sql = "SELECT Id,TipoPalet,COALESCE(NumPalets,0) FROM ELEM_RECEPCION WHERE COD_PALET=" & sscc.SQL_EntreComillas("'")
                sql = sql & " ORDER BY TipoPalet DESC,COALESCE(NumPalets,0) DESC"
                Dim dt As DataTable = _core.dbE.DataTable(sql, Nothing, "Table", False)

                ' A pallet with no elements returns False without touching anything.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                    Return False
                End If

                Dim numNoOK As Integer = 0
                Dim numFilas = dt.Rows.Count
                Dim numMovimientos As Integer = 0
                For numFila = 0 To numFilas - 1
                    Dim dr As DataRow = dt.Rows(numFila)
                    Dim id As String = dr(0).ToString
                    Dim tipoP As String = dr("TipoPalet").ToString
                    Dim numPal As Integer = _core.dbE.A_Integer(dr(2))

                    Dim numEste As Integer
                    ' Row 0 takes numero minus the row count plus one, and every other row takes
                    ' one. With numero=5 over 3 rows, row 0 gets 3 and rows 1 and 2 get 1 each,
                    ' totalling 5.
                    If numFila = 0 Then
                        If numero > numFilas Then
                            numEste = (numero - numFilas) + 1
                        Else
                            numEste = 1
                        End If
                    Else
                        numEste = 1
                    End If

                    ' Each row is capped at what is still unassigned, so numero=2 over 3 rows
                    ' gives 1, 1, then 0. numMovimientos grows only on success or when a row
                    ' already matches.
                    numEste = Math.Min(numEste, numero - numMovimientos)
                    ' A row already holding the target type and exactly its share is left
                    ' untouched but still counted as moved.
                    If tipoP = tipoPalet AndAlso numEste = numPal Then
                        numMovimientos += numEste
                    Else
                        If _core.Empresa.ProduccionElementos.CambiarNumeroPalets(id, numEste, tipoPalet, 0D) Then
                            numMovimientos += numEste
                        Else
                            ' Each failing row shows its own message box and the loop carries on;
                            ' a single failure makes the result False.
                            MsgBox("Hubo errores asignando el tipo y número de palets")
                            numNoOK += 1
                        End If
                    End If

                Next

                If numNoOK = 0 Then
                    Return True
                Else
                    Return False
                End If

            End Function

            Public Function WinPreguntarNumeroPalets(sscc As String) As Boolean
                Dim SQL As String

                Try

                    'Agrupa los elementos pero por combinación, no por palet
                    SQL = "SELECT TipoPalet,SUM(COALESCE(NumPalets,0)),COUNT(ID) FROM ELEM_RECEPCION WHERE COD_PALET=" & sscc.SQL_EntreComillas("'")
                    SQL = SQL & " GROUP BY TipoPalet"

                    Dim dt As DataTable = _core.dbE.DataTable(SQL, Nothing, "Table", False)

                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                        Return False
                    End If

                    Dim a_Resultado As String
                    Dim numPaletsNuevo As Integer
                    'Si en el mismo palet hay más de una fila, indica que hay varios tipos de palets
                    For Each dr As DataRow In dt.Rows
                        Dim tipoPalet As String = dr(0).ToString

                        Dim nombrePalet = tipoPalet

                        If nombrePalet <> "" Then
                            ' The label is the type code followed by its name, or a note when the
                            ' type is blank.
                            nombrePalet += " " + _core.Empresa.ProduccionTiposPalet.DimeNombre(tipoPalet)
                        Else
                            nombrePalet += " (tipo de palet en blanco)"
                        End If
                        Dim numPaletsAnt = _core.dbE.A_Integer(dr(1))
                        Dim numFilas = _core.dbE.A_Integer(dr(2))

                        'Indicar el nuemro de palets
                        a_Resultado = "1"
                        Dim query = "Nº de palets tipo " + nombrePalet
                        query = query + " (Pulse cancelar para mantener el dato actual de " & numPaletsAnt.ToString & " palets)"
                        ' The default answer is 1. Cancelling the input box skips this type and
                        ' keeps its stored counts.
                        If StrInputBox(query, a_Resultado, True, False, "", False, False, True, False) Then
                            numPaletsNuevo = a_Resultado.A_Integer
                        Else
                            Continue For
                        End If


                        ' When the requested total equals the stored sum, rows of this type are
                        ' not updated.
                        If numPaletsNuevo = numPaletsAnt Then Continue For

                        'Repartirlo en cada combinación y pasarle al tipo de palet
                        Dim numFila As Integer
                        Dim numPaletsHechos As Integer = 0

                        If numPaletsNuevo > numFilas Then
                            ' When the new total exceeds the row count, each row's share is
                            ' Floor(new/rows)+1, so 7 pallets over 3 rows gives 3 per row.
                            ' Otherwise each row gets 1, or 0 when the total is zero.
                            numFila = Math.Floor(numPaletsNuevo / numFilas) + 1
                        Else
                            If numPaletsNuevo = 0 Then numFila = 0 Else numFila = 1
                        End If


                        SQL = "SELECT Id,NumPalets FROM ELEM_RECEPCION WHERE COD_PALET=" & sscc.SQL_EntreComillas("'")
                        ' An empty type from the grouping maps to IS NULL, so the rows fetched
                        ' belong to the group read above.
                        If tipoPalet = "" Then
                            SQL = SQL & " AND TipoPalet IS NULL"
                        Else
                            SQL = SQL & " AND TipoPalet=" & tipoPalet.SQL_EntreComillas("'")
                        End If
                        ' Rows with the most pallets come first and receive the full share before
                        ' the cap kicks in.
                        SQL = SQL & " ORDER BY NumPalets DESC"

                        Dim dt2 As DataTable = _core.dbE.DataTable(SQL, Nothing, "Table", False)

                        If dt2 Is Nothing OrElse dt2.Rows.Count = 0 Then
                            Continue For
                        End If

                        'En la primera fila podemos llevar más peso aunque se desperdicien decimales

                        For Each dr2 As DataRow In dt2.Rows
                            Dim idElemento = dr2(0).ToString
                            Dim numPaletsEste = _core.dbE.A_Integer(dr2(1))
                            Dim numPaletsPendientes = numPaletsNuevo - numPaletsHechos
                            ' numFila is cut to what remains and stays cut for later rows. 7 over
                            ' 3 rows assigns 3, 3, 1, and 6 over 3 rows assigns 3, 3, 0.
                            If numFila > numPaletsPendientes Then numFila = numPaletsPendientes

                            ' A row already holding the share counts as done without an update. A
                            ' failed CambiarNumeroPalets is not added to numPaletsHechos, so later
                            ' rows see a larger pending amount.
                            If numFila = numPaletsEste Then
                                numPaletsHechos += numFila
                                Continue For
                            Else
                                ' An empty type is passed here, whereas CambiarTipoPalet passes
                                ' the chosen type.
                                If _core.Empresa.ProduccionElementos.CambiarNumeroPalets(idElemento, numFila, "", 0D) Then
                                    numPaletsHechos += numFila
                                End If
                            End If

                        Next


                    Next
                    ' True is returned once all types are processed, even if some row updates
                    ' returned False; only an exception yields False.
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function

            Public Function WinPantallaPreguntarPesoBruto(SSCC As String) As Boolean
                Dim xf As XF_PesoBrutoPalet = Nothing
                Try
                    xf = New XF_PesoBrutoPalet(_core, SSCC, XF_PesoBrutoPalet.Acciones.AsignarPesoBruto, "", "")
                    ' True is returned only when the dialog ends with OK; any other close, or an
                    ' exception, returns False.
                    If xf.ShowDialog() = DialogResult.OK Then Return True
                    Return False

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                Finally
                    If xf IsNot Nothing Then xf.Dispose()
                End Try

            End Function

            ''' <summary>
            ''' Monta una ventana parametrizada para preguntar el peso bruto de un palet
            ''' </summary>
            ''' <param name="loteDefecto"></param>
            ''' <param name="reagrupacion"></param>
            ''' <returns>Devuelve el sscc o "" si se ha cancelado</returns>
            Function WinPantallaNuevoPaletMonolote(Optional ByVal loteDefecto As String = "", Optional ByVal reagrupacion As String = "") As String
                ' The return value is preset to empty, so the function yields "" unless a branch
                ' returns an SSCC.
                WinPantallaNuevoPaletMonolote = ""
                Dim xf As XF_PesoBrutoPalet = Nothing
                Try
                    Dim sscc As String

                    ' A marker in braces, not a real code, is passed where an SSCC is expected,
                    ' together with the NuevoPalet action. The resulting code is read back from
                    ' xf.SSCC.
                    sscc = "{Monolote}"
                    xf = New XF_PesoBrutoPalet(_core, sscc, XF_PesoBrutoPalet.Acciones.NuevoPalet, loteDefecto, reagrupacion)
                    If xf.ShowDialog() = DialogResult.OK Then
                        ' xf.SSCC is evaluated before Finally disposes the form, so the value is
                        ' read while the form still exists.
                        Return xf.SSCC
                    Else
                        Return ""
                    End If

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                Finally
                    If xf IsNot Nothing Then xf.Dispose()
                End Try

            End Function

            ''' <summary>
            ''' Monta una ventana parametrizada para preguntar el peso bruto de un palet
            ''' </summary>
            ''' <param name="loteDefecto"></param>
            ''' <param name="reagrupacion"></param>
            ''' <returns>Devuelve el sscc o "" si se ha cancelado</returns>
            Function WinPantallaNuevoPaletMultilote(Optional ByVal loteDefecto As String = "", Optional ByVal reagrupacion As String = "") As String
                WinPantallaNuevoPaletMultilote = ""
                Dim xf As XF_PesoBrutoPalet = Nothing
                Try
                    Dim sscc As String

                    ' This method matches the single-lot version except for the multi-lot marker
                    ' passed to the dialog.
                    sscc = "{Multilote}"
                    xf = New XF_PesoBrutoPalet(_core, sscc, XF_PesoBrutoPalet.Acciones.NuevoPalet, loteDefecto, reagrupacion)
                    If xf.ShowDialog() = DialogResult.OK Then
                        Return xf.SSCC
                    Else
                        Return ""
                    End If

                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                Finally
                    If xf IsNot Nothing Then xf.Dispose()
                End Try

            End Function

            ''' <summary>
            ''' Actualiza el palet con modelo de multiregistro
            ''' </summary>
            ''' <param name="sscc"></param>
            ''' <param name="tipoPalet"></param>
            ''' <param name="numPalets"></param>
            ''' <param name="taraPalet"></param>
            ''' <param name="tipoCaja"></param>
            ''' <param name="numCajas"></param>
            ''' <param name="taraCaja"></param>
            ''' <param name="taraCajas"></param>
            ''' <param name="taraPiezas"></param>
            ''' <param name="bruto"></param>
            ''' <param name="neto"></param>
            ''' <param name="codArticuloFinal"></param>
            ''' <returns></returns>
            Function ActualizarPaletMultiregistro(sscc As String, tipoPalet As String, numPalets As Integer, taraPalet As Decimal, tipoCaja As String, numCajas As Integer, taraCaja As Decimal, taraCajas As Decimal, taraPiezas As Decimal, bruto As Decimal, neto As Decimal, Optional ByVal codArticuloFinal As String = "") As Boolean
                Dim taraTotal As Decimal
                Dim strSQL As String

                ' The article of every element on the pallet is replaced first, and only when a
                ' final article is given; an empty value leaves the elements unchanged.
                If codArticuloFinal <> "" Then
                    strSQL = "UPDATE " + _core.Empresa.ProduccionElementos.Tabla + " SET"
                    strSQL = strSQL + " COD_ARTICULO=" & codArticuloFinal.SQL_EntreComillas("'")
                    strSQL = strSQL + " WHERE COD_PALET=" & sscc.SQL_EntreComillas("'")
                    _core.dbE.EjecutarSql(strSQL, False)
                End If

                ' Pallet tare is the unit tare times the number of pallets, formatted with the
                ' _core.FormatoPeso pattern and converted back to Decimal. For example, 3 pallets
                ' at 12.5 give 37.5 before formatting.
                taraTotal = CDec(Format(numPalets * taraPalet, _core.FormatoPeso))
                'Actualizar ficha del palet
                strSQL = "UPDATE TB_PALET_EAN SET"
                ' Each Decimal goes through CDbl before A_Numero turns it into the numeric text of
                ' the statement.
                strSQL = strSQL & " PESO_BRUTO=" & _core.dbE.SQL.A_Numero(CDbl(bruto))
                strSQL = strSQL & ",PESO_NETO=" & _core.dbE.SQL.A_Numero(CDbl(neto))
                strSQL = strSQL & ",TARA_PALET=" & _core.dbE.SQL.A_Numero(CDbl(taraTotal))
                strSQL = strSQL & ",N_CAJAS=" & numCajas.ToString
                strSQL = strSQL & ",TARA_PIEZAS=" & _core.dbE.SQL.A_Numero(CDbl(taraPiezas))
                strSQL = strSQL & ",TARA_CAJA=" & _core.dbE.SQL.A_Numero(CDbl(taraCaja))
                strSQL = strSQL & ",TARA_CAJAS=" & _core.dbE.SQL.A_Numero(CDbl(taraCajas))
                strSQL = strSQL & ",TipoCaja=" + tipoCaja.SQL_EntreComillas("'")
                strSQL = strSQL & ",TipoPalet=" & tipoPalet.SQL_EntreComillas("'")
                strSQL = strSQL & " WHERE SSCC=" & sscc.SQL_EntreComillas("'")

                If _core.dbE.EjecutarSql(strSQL, False) <> 0 Then
                    Return True
                Else
                    Return True
                End If

            End Function
        End Class
    End Class
End Class
