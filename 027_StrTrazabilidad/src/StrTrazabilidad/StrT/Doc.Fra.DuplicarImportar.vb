' Duplicates a purchase or sales invoice inside the current database, imports invoices from an
' external Access file, and builds the next free invoice code. Duplicar reads the source header,
' gets a fresh code from DimeNuevoCodigo, rebuilds the header and each line as INSERT statements
' typed column by column, and then runs Calcular on the copy. Importar walks every invoice code in
' the source file, lets ImportarFraComprobacion check that the third party, its centre and every
' article exist locally, and hands approved invoices to Mover. Each method gets its table names
' from DimeTablas and reports problems with message boxes or MostrarError instead of throwing.
Imports System.Windows.Forms
Imports StrTrazabilidad.StrT
Imports SL
Imports SW
Imports StrTrazabilidad
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Fra
        ''' <summary>
        ''' Returns the new invoice code, or "" when the source header is missing, no code can be
        ''' built, the header insert fails, or any exception occurs. A failed line insert does not
        ''' make it return "".
        ''' </summary>
        Public Shared Function Duplicar(ByVal EsCompra As Boolean, ByVal CodFra As String) As String
            Try
                Dim TablaCab As String = ""
                Dim TablaLin As String = ""
                Dim TablaPago As String = ""
                Dim TablaDos As String = ""
                ' DimeTablas fills the four table names by reference. Only the header and line
                ' tables are used here.
                DimeTablas(EsCompra, TablaCab, TablaLin, TablaPago, TablaDos)

                Dim Sql As String = "SELECT * FROM " & TablaCab & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                Dim dt As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                ' An unknown code returns "" without any message.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return ""
                Dim dr As DataRow = dt.Rows(0)

                ' Series, delegation and fiscal year are kept, so the copy stays in the same
                ' numbering sequence. The original date drives the number mask. CDate throws on a
                ' null FECHA, which is caught and returns "".
                Dim Serie As String = dr("SERIE").ToString
                Dim Delegacion As String = dr("DELEGACION").ToString
                Dim Ejercicio As String = dr("EJERCICIO").ToString
                Dim Fecha As Date = CDate(dr("FECHA"))

                Dim Numero As String = ""
                ' Numero receives only the formatted counter part by reference. Cod_Dup is the
                ' whole composed code.
                Dim Cod_Dup As String = DimeNuevoCodigo(EsCompra, Delegacion, Ejercicio, Serie, Fecha, Numero)
                If Cod_Dup = "" Then
                    MsgBox("Error obteniendo número de fra.")
                    Return ""
                End If

                'PASAMOS LA CABECERA AL DUPLICADO
                Sql = "INSERT INTO " & TablaCab & "() VALUES ()"
                ' The five key fields are set first and skipped in the column loop, so the copy
                ' gets the new code and number instead of the source's. The last argument is True
                ' for text values and False for numbers and preformatted values, as its uses here
                ' show.
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_FACTURA", Cod_Dup, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "SERIE", Serie, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DELEGACION", Delegacion, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EJERCICIO", Ejercicio, True)
                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUMERO", Numero, False)
                For Each Col As DataColumn In dt.Columns
                    Dim Campo As String = Col.ColumnName
                    ' The empty Then branch with Continue For in the Else branch skips exactly the
                    ' five key columns.
                    If Campo <> "COD_FACTURA" AndAlso Campo <> "SERIE" AndAlso Campo <> "DELEGACION" AndAlso Campo <> "EJERCICIO" AndAlso Campo <> "NUMERO" Then
                    Else
                        Continue For
                    End If
                    Dim TipoDB As SL.Datos.TiposBasicos
                    Dim LongitudCampo As Integer = 0
                    Dim Desc As String = ""
                    Dim DecimalesCampo As Integer = 0
                    Dim AN_Int As Integer = 0
                    Dim NotNulo As Boolean = False
                    Dim PrimKey As Boolean = False
                    Dim AutoInc As Boolean = False
                    Dim Requerido As Boolean = False
                    ' DimeDataType returns its results through the ByRef arguments. Only TipoDB is
                    ' used to choose how the value is written.
                    _Sesion.Db.Info.DimeDataType(TablaCab, Campo, TipoDB, LongitudCampo, Nothing, Desc, DecimalesCampo, AN_Int, NotNulo, PrimKey, AutoInc, Requerido)
                    If TipoDB = SL.Datos.TiposBasicos.Long OrElse TipoDB = SL.Datos.TiposBasicos.Numerico Then
                        ' The value is copied as it is, sign included; a null stays NULL.
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, _Sesion.Db.SQL.A_Numero(dr(Campo)), False)
                    ElseIf TipoDB = SL.Datos.TiposBasicos.String Then
                        ' ToString on a DBNull gives "", so a null text column is written as empty
                        ' text, not NULL.
                        Dim TextoCampo As String = dr(Campo).ToString
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, TextoCampo, True)
                    ElseIf TipoDB = SL.Datos.TiposBasicos.Date Then
                        ' IsDate is False for DBNull and for unparsable values, and both are
                        ' written as a literal NULL.
                        If IsDate(dr(Campo)) Then
                            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, _Sesion.Db.SQL.A_Fecha(CDate(dr(Campo)), True), False)
                        Else
                            Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, "NULL", False)
                        End If
                    Else
                        ' Any other type, such as a boolean, is written as its text
                        ' representation.
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, dr(Campo).ToString, True)
                    End If
                Next
                ' A result of 0 counts as failure. The header must exist before lines are copied,
                ' so no lines are inserted when this fails.
                If _Sesion.Db.EjecutarSql(Sql, False) = 0 Then
                    MsgBox("Error grabando cabecera")
                    Return ""
                End If

                'DUPLICAMOS LAS LINEAS
                Sql = "SELECT * FROM " & TablaLin & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                ' Ordering by NUM_LINEA inserts the lines in their original order. NUM_LINEA
                ' itself is copied unchanged, because only COD_FACTURA is replaced.
                Sql &= " ORDER BY NUM_LINEA"
                dt = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                ' An invoice with no lines still gets its header duplicated and recalculated.
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                Else
                    For Each Filas As DataRow In dt.Rows
                        ' Each source line becomes its own INSERT, carrying the new code.
                        Sql = "INSERT INTO " & TablaLin & "() VALUES ()"
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_FACTURA", Cod_Dup, True)
                        For Each Col As DataColumn In dt.Columns
                            Dim Campo As String = Col.ColumnName
                            If Campo <> "COD_FACTURA" Then
                            Else
                                Continue For
                            End If
                            Dim TipoDB As SL.Datos.TiposBasicos
                            Dim LongitudCampo As Integer = 0
                            Dim Desc As String = ""
                            Dim DecimalesCampo As Integer = 0
                            Dim AN_Int As Integer = 0
                            Dim NotNulo As Boolean = False
                            Dim PrimKey As Boolean = False
                            Dim AutoInc As Boolean = False
                            Dim Requerido As Boolean = False
                            _Sesion.Db.Info.DimeDataType(TablaLin, Campo, TipoDB, LongitudCampo, Nothing, Desc, DecimalesCampo, AN_Int, NotNulo, PrimKey, AutoInc, Requerido)
                            If TipoDB = SL.Datos.TiposBasicos.Long OrElse TipoDB = SL.Datos.TiposBasicos.Numerico Then
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, _Sesion.Db.SQL.A_Numero(Filas(Campo)), False)
                            ElseIf TipoDB = SL.Datos.TiposBasicos.String Then
                                Dim TextoCampo As String = Filas(Campo).ToString
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, TextoCampo, True)
                            ElseIf TipoDB = SL.Datos.TiposBasicos.Date Then
                                If IsDate(Filas(Campo)) Then
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, _Sesion.Db.SQL.A_Fecha(CDate(Filas(Campo)), True), False)
                                Else
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, "NULL", False)
                                End If
                            Else
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campo, Filas(Campo).ToString, True)
                            End If
                        Next
                        ' A failed line only shows a message. The loop continues with the next
                        ' line, and the new code is still returned.
                        If _Sesion.Db.EjecutarSql(Sql, False) = 0 Then
                            MsgBox("Error grabando línea")
                        End If
                    Next
                End If

                ' Recalculation runs only after every line is in place, so the copy's figures come
                ' from the copied lines.
                Calcular(EsCompra, Cod_Dup, True)

                Return Cod_Dup
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Imp counts invoices that Mover reported as moved, and Pen counts those it rejected.
        ''' Invoices that fail the check are counted in neither. LInfo, when given, shows the
        ''' progress as "Imp-Pen". Returns Imp.
        ''' </summary>
        Public Shared Function Importar(ByVal EsCompra As Boolean, Optional ByRef LInfo As Label = Nothing) As Integer
            Try
                Dim TablaFraCab As String = ""
                Dim TablaFraLin As String = ""
                Dim TablaFraPago As String = ""
                Dim TablaFraDos As String = ""
                DimeTablas(EsCompra, TablaFraCab, TablaFraLin, TablaFraPago, TablaFraDos)

                Dim Imp As Integer = 0
                Dim Pen As Integer = 0
                Dim DbOrigen As String = InputBox("Base origen:", , "C:\TRASPASO.MDB")
                Dim StrDbOrigen As New SW.__DB(SL.__DB.TiposConexion.MDB, DbOrigen, "", Nothing, "", "", 45, "")
                If StrDbOrigen IsNot Nothing Then
                    ' Reads only the codes from a source header table with the same name as the
                    ' local one. The invoices are processed in code order.
                    Dim Sql As String = "SELECT COD_FACTURA FROM " & TablaFraCab & " ORDER BY COD_FACTURA"
                    Dim dt As DataTable = StrDbOrigen.DataTable(Sql, Nothing, "Table", False)
                    If dt IsNot Nothing Then
                        Dim CodFra As String
                        For Each dr As DataRow In dt.Rows
                            CodFra = dr(0).ToString
                            ' Only invoices whose third party, centre and articles already exist
                            ' locally are moved. Any others only produce the messages from the
                            ' check.
                            If ImportarFraComprobacion(EsCompra, StrDbOrigen, CodFra) = True Then
                                ' A True result from Mover counts as imported, and False counts as
                                ' pending.
                                If Mover(StrDbOrigen, _Sesion.Db, CodFra, EsCompra, False) = True Then
                                    Imp += 1
                                Else
                                    Pen += 1
                                End If
                                If LInfo Is Nothing Then
                                Else
                                    LInfo.Text = Imp & "-" & Pen
                                    LInfo.Refresh()
                                End If
                            End If
                        Next
                    End If
                Else
                    MsgBox("Error conectando a:" & DbOrigen)
                End If
                ' The summary is shown in every case that does not throw, including a connection
                ' failure, where it shows 0 and 0.
                MsgBox(Imp & " FRAS IMPORTADAS" & vbNewLine & Pen & " PENDIENTES DE IMPORTAR")
                Return Imp
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Returns True only when the third party exists, its centre with that code and type has a
        ''' name, and every line's article exists. In every other path the function ends without a
        ''' Return, so it yields False.
        ''' </summary>
        Private Shared Function ImportarFraComprobacion(ByVal EsCompra As Boolean, ByVal StrDbOrigen As SW.__DB, ByRef CodFra As String) As Boolean
            Try
                Dim TablaFraCab As String = ""
                Dim TablaFraLin As String = ""
                Dim TablaFraPago As String = ""
                Dim TablaFraDos As String = ""
                DimeTablas(EsCompra, TablaFraCab, TablaFraLin, TablaFraPago, TablaFraDos)

                Dim Sql As String = "SELECT COD_TERCERO,DEL_TERCERO,TIPO_TERCERO,RAZON_SOCIAL,NOMBRE_CENTRO,SIGLA,DIRECCION,COD_POSTAL,LOCALIDAD,PROVINCIA,PAIS,NIF FROM " & TablaFraCab
                Sql &= " WHERE COD_FACTURA='" & CodFra.Replace("'", "''") & "'"
                ' DimeValorCampos returns the values in SELECT order: 0 is the code, 1 the
                ' delegation, 2 the type, and 3 to 11 the remaining columns. Nothing means the
                ' invoice was not found.
                Dim dr() As Object = StrDbOrigen.DimeValorCampos(Sql)
                Dim Cli As String
                Dim Del As String
                Dim Tipo As String
                Dim FaltaCliente As Boolean
                If dr IsNot Nothing Then
                    Cli = dr(0).ToString
                    Del = dr(1).ToString
                    Tipo = dr(2).ToString
                Else
                    Exit Try
                End If

                ' A non-empty name from DimeNombre is taken to mean that the third party exists in
                ' the current company.
                If _ST.Core.Empresa.Terceros.DimeNombre(Cli) <> "" Then
                    ' An empty delegation is looked up as centre "_", and that "_" also appears in
                    ' the missing-customer message.
                    If Del = "" Then Del = "_"
                    Sql = "SELECT NOMBRE FROM " & _ST.Core.Empresa.TablaCentros & " WHERE COD_TERCERO='" & Cli.Replace("'", "''") & "' AND COD_CENTRO='" & Del.Replace("'", "''") & "' AND COD_TIPO='" & Tipo.Replace("'", "''") & "'"
                    Dim NombreCentro As String = _Sesion.Db.DimeValorCampo(Sql)
                    ' A centre without a name is treated the same as a missing third party.
                    If NombreCentro = "" Then
                        FaltaCliente = True
                    Else
                        'Comprobamos que todos los articulo esten dados de alta
                        Sql = "SELECT CODIGO,CONCEPTO,TIPO_PR,CodIva FROM " & TablaFraLin & " WHERE COD_FACTURA='" & CodFra.Replace("'", "''") & "'"
                        ' The article check reads the lines from the source file, not the local
                        ' database.
                        Dim dt As DataTable = StrDbOrigen.DataTable(Sql)
                        If dt IsNot Nothing Then
                            For Each dr2 As DataRow In dt.Rows
                                ' The check stops at the first missing article, shows two messages
                                ' and returns False. Later lines are not checked.
                                If _ST.Core.Empresa.Articulos.DimeNombre(dr2(0).ToString) <> "" Then
                                Else
                                    MsgBox("DEBE DAR DE ALTA EL ARTICULO " & dr2(0).ToString & "   " & dr2(1).ToString & vbNewLine & "TIPO_PRECIO:" & dr2(2).ToString & vbNewLine & "CodIva:" & dr2(3).ToString)
                                    MsgBox("--FALTA--")
                                    Exit Try
                                End If
                            Next
                        End If
                        ' When the source line query returns Nothing, the invoice is still
                        ' accepted.
                        Return True
                    End If
                Else
                    FaltaCliente = True
                End If

                If FaltaCliente = True Then
                    ' Field 5 (SIGLA) is printed before field 6 (DIRECCION) under the address
                    ' label. PAIS and NIF are selected but not shown.
                    MsgBox("Debe dar de alta el cliente: " & vbNewLine _
                           & "CODIGO:" & Cli & vbNewLine _
                           & "CENTRO:" & Del & vbNewLine _
                           & "TIPO_TERCERO:" & Tipo & vbNewLine _
                           & "RAZON_SOCIAL:" & dr(3).ToString & vbNewLine _
                           & "NOMBRE_CENTRO:" & dr(4).ToString & vbNewLine _
                           & "DIRCCION:" & dr(5).ToString & " " & dr(6).ToString _
                           & " COD_POSTAL=" & dr(7).ToString _
                           & " LOCALIDAD=" & dr(8).ToString _
                           & " PROVINCIA=" & dr(9).ToString)
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Builds the code as company~delegation~year~series~ followed by the number, and also
        ''' returns just the number through Numero.
        ''' </summary>
        Public Shared Function DimeNuevoCodigo(ByVal EsCompra As Boolean, ByVal Delegacion As String, ByVal EjercFRA As String, ByVal SerieFra As String, ByVal FechaFra As Date, ByRef Numero As String) As String
            Try
                Dim TablaFRA As String = ""
                Dim CodFra As String

                ' An empty delegation falls back to the current company's delegation.
                If Delegacion = "" Then Delegacion = _ST.Core.Sistema.Empresa.Delegacion

                CodFra = _ST.Core.Sistema.Empresa.Codigo & "~" & Delegacion & "~" & EjercFRA & "~" & SerieFra & "~"

                ' The series check runs after the prefix is built, and an empty series returns "".
                If SerieFra = "" Then
                    MsgBox("Debe indicar la serie de la factura")
                    Return ""
                End If

                Dim NombreParametroUsarContador As String
                Dim NombreParametroPlantillaNumero As String
                Dim Serie As String
                ' The invoice kind selects the configuration parameter names and the counter
                ' series FPC or FPV.
                If EsCompra = True Then
                    NombreParametroUsarContador = "FraCNoUsarContadorP"
                    NombreParametroPlantillaNumero = "FraCPlantillaNumeroP"
                    Serie = "FPC"
                Else
                    NombreParametroUsarContador = "FraVNoUsarContadorP"
                    NombreParametroPlantillaNumero = "FraVPlantillaNumeroP"
                    Serie = "FPV"
                End If

                Dim Mascara As String = _ST.Core.ParametroConfiguracion(NombreParametroPlantillaNumero)
                ' "yyyy" is replaced before "yy" so that a four-digit year is not partly consumed.
                ' For example, with mask "MM____" and an invoice in month 03, the mask becomes
                ' "03____".
                Mascara = Mascara.Replace("yyyy", Format$(FechaFra, "yyyy"))
                Mascara = Mascara.Replace("MM", Format$(FechaFra, "MM"))
                Mascara = Mascara.Replace("yy", Format$(FechaFra, "yy"))
                Mascara = Mascara.Replace("dd", Format$(FechaFra, "dd"))
                ' An empty mask becomes "%", which later works as a LIKE wildcard for any suffix.
                If Mascara = "" Then Mascara = "%"

                Dim PostFormateo As String
                If Mascara = "%" Then
                    ' The zero pattern sets the padded width of the number. With "%" the width
                    ' comes from DimeLongitudNumero; otherwise it is the mask length. With width
                    ' 6, the number 42 becomes "000042".
                    Dim Long_Contador As Integer = DimeLongitudNumero(EsCompra, False, "")
                    PostFormateo = StrDup(Long_Contador, "0"c)
                Else
                    PostFormateo = StrDup(Mascara.Length, "0"c)
                End If

                Dim NumFra As Integer
                ' Counters are consulted only when this parameter reads False. The series-specific
                ' counter is tried first, then the generic "FP" counter if that gives 0. NumFra
                ' stays 0 when the parameter is True.
                If ModGlobal._ST.Core.ParametroConfiguracion(NombreParametroUsarContador).A_Boolean = False Then
                    NumFra = _ST.Core.Empresa.Contadores.DimeNumero(Serie, SerieFra, _ST.Core.Sistema.Empresa.Codigo, Delegacion, EjercFRA, False, True, -1)
                    If NumFra = 0 Then NumFra = _ST.Core.Empresa.Contadores.DimeNumero("FP", SerieFra, _ST.Core.Sistema.Empresa.Codigo, Delegacion, EjercFRA, False, False, -1)
                End If
                ' A zero means no counter supplied a number, so the highest existing code is
                ' searched instead. The prefix plus mask is used as a LIKE pattern, where "_"
                ' matches one character and "%" matches any run.
                If NumFra = 0 Then
                    If EsCompra = True Then
                        TablaFRA = TablaFraCCab
                    Else
                        TablaFRA = TablaFraVCab
                    End If
                    Dim PrefijoNumFra As String = CodFra & Mascara
                    Dim MaxFra As String = _Sesion.Db.DimeValorCampo("SELECT COD_FACTURA FROM " & TablaFRA & " WHERE COD_FACTURA LIKE '" & PrefijoNumFra.Replace("'", "''") & "' ORDER BY COD_FACTURA DESC")

                    'BUSCO EL MAXIMO CODIGO DADO
                    If MaxFra <> "" Then
                        ' Cuts off the company prefix to leave the number part, drops a leading
                        ' "~", and adds one. For example, with an 8-character prefix and the
                        ' existing code prefix followed by "000041", the number becomes 42,
                        ' formatted "000042".
                        MaxFra = Right$(MaxFra, MaxFra.Length - CodFra.Length)
                        If MaxFra.Substring(0, 1) = "~" Then MaxFra = MaxFra.Substring(1)
                        Numero = Format$(MaxFra.A_Integer + 1, PostFormateo)
                    Else
                        ' With no existing code, underscores become zeros and "%" becomes "0", so
                        ' the first number is the mask value plus one. For example, "03____"
                        ' becomes 30000, then 30001, formatted "030001". A mask containing other
                        ' characters makes CLng throw, and the method returns "".
                        Mascara = Mascara.Replace("_", "0")
                        If Mascara = "%" Then Mascara = "0"
                        Numero = Format$(CLng(Mascara) + 1, PostFormateo)
                    End If
                Else
                    'SI EL NUMERO ESTA BLOQUEADO EN LOS CONTADORES LO DAMOS
                    Numero = Format$(NumFra, PostFormateo)
                End If
                ' The formatted number completes the code, so the code's tail always equals what
                ' was returned in Numero.
                CodFra &= Numero

                Return CodFra
            Catch ex As Exception
                MostrarError(ex, "")
                Return ""
            End Try
        End Function
    End Class
End Class
End Namespace
