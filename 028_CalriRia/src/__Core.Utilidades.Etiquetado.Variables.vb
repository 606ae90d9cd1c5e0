' Fills label templates by replacing brace-delimited placeholders with values from production
' records, dates, counters, configuration and operator prompts, and picks the current labelling
' printer. ReemplazarVariablesId looks up one element row by id and caches it, then drives the
' row, part, expedition, purchase and date replacements. The two date overloads turn a row column
' or a date string into every date placeholder form, including day offsets.
' ReemplazarVariablesGenerales wraps the template in configured start and end text and resolves
' pauses, counters, questions, labels count, machine and user data, SQL instructions, line
' lengths, character codes, check digits and operations in a fixed order. Static locals keep the
' looked-up row and configuration values between calls on the same instance.
Imports System.Threading
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Utilidades

        Partial Public Class __Etiquetado


            ''' <summary>
            ''' Returns formatoEti with every id-related placeholder resolved; dr and codArticulo
            ''' are ByRef, so the caller also gets back the row and article code that were used.
            ''' </summary>
            Public Function ReemplazarVariablesId(formatoEti As String, Id As String, Optional tablaElementos As String = "", Optional ByRef dr As DataRow = Nothing, Optional ByRef codArticulo As String = "") As String
                Try
                    ' The last row fetched, with the id and table it was fetched for, survives
                    ' between calls on this instance so a repeated call for the same element can
                    ' skip the database lookup.
                    Static _dr As DataRow
                    Static _dr_idantes As String
                    Static _dr_tablaantes As String

                    ' An empty table falls back to the configured production elements table, and
                    ' that name is then used both as cache key and for {Tabla}.
                    If tablaElementos = "" Then tablaElementos = _core.Empresa.ProduccionElementos.Tabla
                    ' An empty id clears the caller's row, so every row-based placeholder below is
                    ' resolved as having no data.
                    If Id = "" Then
                        dr = Nothing
                    Else
                        ' An id of "." only resets the cache and returns the template untouched,
                        ' which forces the next call to go to the database.
                        If Id = "." Then
                            _dr = Nothing
                            _dr_idantes = ""
                            _dr_tablaantes = ""
                            Return formatoEti
                        Else
                            ' The cached row is reused only for ids longer than 10 characters;
                            ' shorter ids are looked up again every time, even when id and table
                            ' match.
                            If (Id = _dr_idantes AndAlso tablaElementos = _dr_tablaantes) And Id.Length > 10 Then
                                'AQUI CUANDO ENTRE POR SEGUNDA VEZ DEVUELVE EL ULTIMO DR SI DETECTA 
                                ' QUE EL ID Y LA TABLA ELEMENTOS SON LOS MISMOS 
                                dr = _dr
                            Else
                                dr = _core.Empresa.ProduccionElementos.DimeDatarow(Id, "*", tablaElementos)
                                _dr_idantes = Id
                                _dr_tablaantes = tablaElementos
                                _dr = dr
                            End If

                        End If

                    End If

                    'Produccion Agrupaciones
                    formatoEti = formatoEti.Replace("{Tabla}", tablaElementos)

                    ' Both spellings of the id placeholder are replaced because String.Replace is
                    ' case-sensitive.
                    formatoEti = formatoEti.Replace("{ID}", Id)
                    formatoEti = formatoEti.Replace("{Id}", Id)
                    ' Box SSCC placeholders are resolved before pallet ones, each with the same
                    ' table and row.
                    formatoEti = _ReemplazarVariablesSSCC(formatoEti, __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Caja, tablaElementos, dr)
                    formatoEti = _ReemplazarVariablesSSCC(formatoEti, __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Palet, tablaElementos, dr)

                    ' Row columns are substituted under the "Id" prefix whether or not a row was
                    ' found.
                    formatoEti = ReemplazarVariablesDataRow(formatoEti, "Id", dr)

                    If dr IsNot Nothing Then 'hay dataecord
                        ' codArticulo is ByRef, so the article code of the row is handed back to
                        ' the caller.
                        codArticulo = dr("COD_ARTICULO").ToString
                        Dim codCliente As String = dr("COD_CLIENTE").ToString
                        Dim CodPedidoVenta As String = dr("COD_PEDIDO_VENTA").ToString


                        Dim Parte As String = dr("ParteOrigen").ToString
                        Dim drParte As DataRow
                        ' The part row is read only when the template uses a {Parte: placeholder
                        ' or when the record has a customer but no sales order, because that
                        ' second case needs the customer centre stored on the part.
                        If InStr(formatoEti, "{Parte:") > 0 _
                                OrElse (CodPedidoVenta = "" And codCliente <> "") Then
                            ' ParteOrigen is wrapped with SQL_EntreComillas before it goes into
                            ' the query text.
                            drParte = _core.dbE.DimeDataRow("SELECT * FROM TB_PARTES WHERE PARTE=" & Parte.SQL_EntreComillas("'"))
                        Else
                            drParte = Nothing
                        End If
                        ' drParte is Nothing here when neither condition above held.
                        formatoEti = ReemplazarVariablesDataRow(formatoEti, "Parte", drParte)
                        'Sirve para poner el cliente y centro de envio sin pedido
                        Dim codcentro As String = ""
                        ' With no sales order the shipping centre is taken from the part row; with
                        ' an order codcentro stays empty and the expedition step gets only order,
                        ' customer and article.
                        If (CodPedidoVenta = "" And codCliente <> "") Then
                            'obtengo la dirección del pedido   si el parte tuviera 1 sola linea    Hay varios Partes
                            If Parte <> "" And drParte IsNot Nothing Then
                                codcentro = (drParte.Item("COD_CENTRO_CLI")).ToString
                            End If
                        End If
                        formatoEti = ReemplazarVariablesExpedicion(formatoEti, codArticulo, CodPedidoVenta, codCliente, codcentro)
                        Dim codProv As String = dr("PROVEEDOR").ToString
                        Dim CodPedidoCompra As String = dr("CODPEDIDOCOMPRA").ToString
                        ReemplazarVariablesAlbC(formatoEti, CodPedidoCompra, codProv)
                    Else
                        ' Without a row only article placeholders are processed, with an empty
                        ' article code.
                        formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(formatoEti, "")
                    End If

                    ' FechaOrigen feeds two families, {FECHA...} without time and {FechaOrigen...}
                    ' with time when it has one. When dr is Nothing each family below is replaced
                    ' by empty text, since the date overload then receives an empty date.
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FechaOrigen", "FECHA", False)
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FechaOrigen", "FechaOrigen", True)
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FechaDestino", "FechaDestino", True)
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FechaRec", "FechaRec", True)
                    ' One column can appear under several names: the slaughter date as FMAT and
                    ' FMATANZA, the production date as FDESPIECE, FECHA_ENV and FECHA_PROD.
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FECHA_MATANZA", "FMAT", True)
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FECHA_MATANZA", "FMATANZA", True)
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FECHA_PROD", "FDESPIECE", True)
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FECHA_PROD", "FECHA_ENV", True)
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(formatoEti, dr, "FECHA_PROD", "FECHA_PROD", True)

                Catch ex As Exception
                    ' On any error the exception goes to SW.Util.MostrarError and the template is
                    ' returned as far as it had been replaced.
                    SW.Util.MostrarError(ex, "")
                End Try
                Return formatoEti
            End Function

            ''' <summary>
            ''' Formats one date column of dr and delegates to the string overload; a Nothing row or
            ''' a non-date value gives an empty date, which clears the placeholders.
            ''' </summary>
            Public Function ReemplazarVariablesFechas(FormatoEti As String, dr As DataRow, campoDb As String, CampoFecha As String, Optional ponerHora As Boolean = True) As String
                Dim Fecha As String = ""
                If dr IsNot Nothing AndAlso IsDate(dr(campoDb)) Then
                    Dim Fechadadt As Date = dr(campoDb)

                    ' Comparing the value with its short-date round trip tells whether it has a
                    ' non-zero time part; only then, and only with ponerHora set, is the general
                    ' date-and-time form used. A value at midnight is written as the short date
                    ' alone.
                    If ponerHora AndAlso Fechadadt <> CDate(Format(Fechadadt, "d")) Then
                        Fecha = Format(Fechadadt, "G")
                    Else
                        Fecha = Format(Fechadadt, "d")
                    End If
                End If
                Return _core.Utilidades.Etiquetado.ReemplazarVariablesFechas(FormatoEti, CampoFecha, Fecha)
            End Function
            ''' <summary>
            ''' Replaces {Campo}, {CampoJ} and the dd, mm, mmm, mmmm, yy and yyyy forms, then every
            ''' day-offset form {Campo+n_format}. If Fecha is not a date the fixed forms become
            ''' empty text.
            ''' </summary>
            Public Function ReemplazarVariablesFechas(FormatoEti As String, CampoFecha As String, Fecha As String) As String
                Try
                    If IsDate(Fecha) Then
                        Dim ff As Date = Fecha
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "}", Fecha)
                        ' The value from DiaJuliano is padded to three digits, so 5 is written as
                        ' 005.
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "J}", Format(SL.Datos.Fecha.DiaJuliano(ff), "000"))

                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "dd}", Format(ff, "dd"))
                        ' The lowercase mm in the placeholder maps to the MM month format, because
                        ' mm in .NET date formats means minutes.
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "mm}", Format(ff, "MM"))
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "mmm}", Format(ff, "MMM"))
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "mmmm}", Format(ff, "MMMM"))
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "yy}", Format(ff, "yy"))
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "yyyy}", Format(ff, "yyyy"))
                    Else
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "}", "")
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "J}", "")
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "dd}", "")
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "mm}", "")
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "mmm}", "")
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "mmmm}", "")
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "yy}", "")
                        FormatoEti = FormatoEti.Replace("{" & CampoFecha & "yyyy}", "")

                    End If
                    ' cont is shared by the outer and inner loops and counts placeholders and
                    ' scanned characters together; once it passes 3000 both loops stop and any
                    ' remaining offset placeholders stay in the text.
                    Dim cont As Long
                    While InStr(FormatoEti, "{" & CampoFecha & "+") > 0
                        cont += 1
                        Dim textoVariable As String
                        Dim numdias As String
                        Dim formatofecha As String
                        Dim dias As Double
                        textoVariable = ""
                        formatofecha = ""
                        numdias = ""
                        Dim j As Integer

                        Dim iniVar As Integer = InStr(FormatoEti, "{" & CampoFecha & "+")
                        ' j starts on the '+' sign: iniVar is the position of '{', plus one for
                        ' the brace and the field name length. With CampoFecha "FECHA" and '{' at
                        ' 1, j = 1 + 2 + 5 - 1 = 7, the '+', and the first j += 1 moves to the
                        ' first offset character.
                        j = iniVar + 2 + Len(CampoFecha) - 1
                        While True
                            cont += 1
                            If cont > 3000 Then Exit While
                            j += 1
                            Dim car As String = Mid(FormatoEti, j, 1)
                            ' At the closing brace numdias is added as days with DateAdd and
                            ' formatofecha chooses how the shifted date is written.
                            If car = "}" Then
                                Dim fechadt As Date
                                If IsDate(Fecha) Then
                                    ' DateValue drops any time part before days are added.
                                    fechadt = DateValue(Fecha)
                                Else
                                    ' When Fecha is not a date the text computed from this base is
                                    ' discarded below, so the placeholder ends up empty.
                                    fechadt = Now
                                End If
                                dias = numdias.A_Double
                                fechadt = DateAdd("d", dias, fechadt)
                                Dim Fecha2 As String
                                ' J, JUL, JULIANA or JULIANO give the three-digit value of
                                ' DiaJuliano, W the value of DiaSemanaNumero, WW the value of
                                ' Semana, and anything else is a .NET date format; for example
                                ' {FECHA+7_dd/MM} writes day and month seven days after the date.
                                Select Case UCase(formatofecha)
                                    Case "J", "JUL", "JULIANA", "JULIANO"
                                        Fecha2 = Format(SL.Datos.Fecha.DiaJuliano(fechadt), "000")
                                    Case "W"
                                        Fecha2 = Format(SL.Datos.Fecha.DiaSemanaNumero(fechadt), "")
                                    Case "WW"
                                        Fecha2 = Format(SL.Datos.Fecha.Semana(fechadt), "")
                                    Case Else
                                        Fecha2 = Format(fechadt, formatofecha)
                                End Select
                                If Not IsDate(Fecha) Then Fecha2 = ""
                                ' textoVariable holds every character between '+' and '}',
                                ' underscores included, so this rebuilds the exact placeholder and
                                ' replaces all its occurrences at once.
                                FormatoEti = FormatoEti.Replace("{" & CampoFecha & "+" & textoVariable & "}", Fecha2)
                                Exit While
                            Else
                                ' Underscores go only into textoVariable: characters before the
                                ' first underscore form numdias, later characters form
                                ' formatofecha, and no underscore reaches either part.
                                If car = "_" Then
                                    textoVariable = textoVariable & car
                                    Continue While
                                Else
                                    textoVariable = textoVariable & car
                                    If InStr(textoVariable, "_") > 0 Then
                                        formatofecha = formatofecha & car
                                    Else
                                        numdias = numdias & car
                                    End If


                                End If
                            End If
                        End While
                        If cont > 3000 Then Exit While
                    End While

                    Return FormatoEti
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    ' On error the whole template comes back as empty text, unlike
                    ' ReemplazarVariablesId, which keeps the partial result.
                    Return ""
                End Try

            End Function
            ''' <summary>
            ''' Applies the substitutions that do not depend on a record; the steps run in a fixed
            ''' order, so text produced by one step is seen by every later step but not by earlier
            ''' ones.
            ''' </summary>
            Public Function ReemplazarVariablesGenerales(FormatoEti As String, Optional NumeroEtiquetas As Integer = 1) As String

                Try
                    Dim cont As Integer
                    ' Start and end text and the character codes are read only once per instance,
                    ' guarded by Yagregadas, so later configuration changes are not picked up by
                    ' this instance.
                    Static _InicioEtiqueta As String
                    Static _FinEtiqueta As String
                    Static _AsciiCirculo As Integer
                    Static _AsciimaySutilde As Integer
                    Static _AsciiminSutilde As Integer
                    Static _Ascii_ª As Integer
                    Static Yagregadas As Boolean

                    If Not Yagregadas Then
                        ' The @INI and @FIN entries of the Variables label type give the text
                        ' wrapped around every template.
                        SeleccionaEtiqueta(TiposEtiqueta.Variables, "@INI", _InicioEtiqueta)
                        SeleccionaEtiqueta(TiposEtiqueta.Variables, "@FIN", _FinEtiqueta)
                        _AsciimaySutilde = _core.ParametroConfiguracion("EtiAsciiÑmay").A_Integer
                        _AsciiminSutilde = _core.ParametroConfiguracion("EtiAsciiÑmin").A_Integer
                        _AsciiCirculo = _core.ParametroConfiguracion("EtiAsciiCirculo").A_Integer
                        _Ascii_ª = _core.ParametroConfiguracion("EtiAscii_ª").A_Integer
                        Yagregadas = True
                    End If
                    ' Wrapping comes before any replacement, so placeholders inside the start and
                    ' end text are resolved as well.
                    FormatoEti = _InicioEtiqueta & FormatoEti & _FinEtiqueta

                    cont = 0
                    ' {Pausa:n} waits n milliseconds when n is numeric and is then removed; the
                    ' loop stops after 101 passes.
                    While InStr(FormatoEti, "{Pausa:") > 0
                        cont += 1
                        Dim Pausa As String = FormatoEti.STR_TextoEntreTexto("{Pausa:", "}", 0)
                        If IsNumeric(Pausa) Then Thread.Sleep(CInt(Pausa))
                        FormatoEti = FormatoEti.Replace("{Pausa:" & Pausa & "}", "")
                        If cont > 100 Then Exit While
                    End While

                    cont = 0
                    While InStr(FormatoEti, "{PAUSA") > 0
                        cont += 1
                        Dim Pausa As String = FormatoEti.STR_TextoEntreTexto("{PAUSA", "}", 0)
                        If IsNumeric(Pausa) Then Thread.Sleep(CInt(CInt(Pausa) / 1000))
                        FormatoEti = FormatoEti.Replace("{PAUSA" & Pausa & "}", "")
                        If cont > 10 Then Exit While
                    End While

                    cont = 0
                    ' In {CONTxName} the first character after CONT is the serial flag ('0' sets
                    ' EsConSerie) and the rest is the counter name, passed to DimeNumero with
                    ' "ET", company, delegation and the year of DimeFecha; {CONT0LOTE} reads
                    ' counter LOTE with EsConSerie true. An empty name leaves the placeholder in
                    ' place until the 100-pass cap ends the loop.
                    While InStr(FormatoEti, "{CONT") > 0
                        cont += 1
                        Dim ValorCont As String = ""
                        Dim EsConSerie As Boolean = False
                        Dim NombreContador As String = FormatoEti.STR_TextoEntreTexto("{CONT", "}", 0)
                        Dim ConSerie As String = ""
                        If NombreContador <> "" Then
                            ConSerie = NombreContador.Substring(0, 1)
                            NombreContador = NombreContador.Substring(1, NombreContador.Length - 1)
                            If ConSerie = "0" Then
                                EsConSerie = True
                            Else
                                EsConSerie = False
                            End If
                            ValorCont = _core.Empresa.Contadores.DimeNumero("ET", NombreContador,
                                                                            _core.Sistema.Empresa.Codigo,
                                                                            _core.Sistema.Empresa.Delegacion,
                                                                            Format(_core.DimeFecha(False), "yyyy"), EsConSerie, False, -1)

                            FormatoEti = FormatoEti.Replace("{CONT" & ConSerie & NombreContador & "}", Format(ValorCont, ""))
                        End If
                        If cont > 100 Then Exit While

                    End While

                    'PREGUNTAS
                    FormatoEti = ReemplazaPreguntas(FormatoEti, "VAR")
                    ' Zero labels counts as one. A negative count or a {PREG_N_ETI} placeholder
                    ' makes the operator type the count, and the prompt repeats until it is
                    ' accepted.
                    If NumeroEtiquetas = 0 Then NumeroEtiquetas = 1
                    If NumeroEtiquetas < 0 Or InStr(FormatoEti, "{PREG_N_ETI}") <> 0 Then
                        NumeroEtiquetas = Math.Abs(NumeroEtiquetas)
                        Dim str As String = ""
                        Do
                            If SW.Util.StrInputBox("Nº de etiquetas", str, True, False, "", False, False, True, False) Then
                                NumeroEtiquetas = str
                                Exit Do
                            End If
                        Loop
                    End If


                    ' {N}, {N_ETI} and {PREG_N_ETI} all receive the resulting count.
                    FormatoEti = FormatoEti.Replace("{N}", Format(NumeroEtiquetas, ""))
                    FormatoEti = FormatoEti.Replace("{N_ETI}", Format(NumeroEtiquetas, ""))
                    FormatoEti = FormatoEti.Replace("{PREG_N_ETI}", Format(NumeroEtiquetas, ""))


                    FormatoEti = FormatoEti.Replace("{NombreMaquina}", _core.NombreMaquina)
                    FormatoEti = FormatoEti.Replace("{Puesto}", _core.Puesto)
                    FormatoEti = FormatoEti.Replace("{Usuario}", _core.Identificacion.Usuario.Codigo)
                    If InStr(FormatoEti, "{NombreUsuario}") > 0 Then
                        FormatoEti = FormatoEti.Replace("{NombreUsuario}", _core.Identificacion.Usuario.Codigo)
                    End If

                    ' SQL instructions run after questions, count, machine and user values are in
                    ' place, so their text already contains those values.
                    FormatoEti = _core.dbE.ReemplazaInstruccionesSql(FormatoEti, 0)

                    ' A line holding {LONG_LIN is cut to the number left in v once braces and
                    ' quotes are removed, then trimmed. Each line, the last included, gets CRLF
                    ' appended, so this step turns every line ending into CRLF and adds one
                    ' trailing line break.
                    If InStr(FormatoEti, "{LONG_LIN") > 0 Then
                        FormatoEti = FormatoEti.Replace(vbCrLf, vbLf)
                        FormatoEti = FormatoEti.Replace(vbCr, vbLf)
                        Dim Lineas() As String = FormatoEti.Split(vbLf)
                        FormatoEti = ""
                        For Each l As String In Lineas
                            If InStr(l, "{LONG_LIN") > 0 Then
                                Dim v As String = l
                                l = SL.Datos.VCad(v, "{LONG_LIN")
                                v = v.Replace("}", "")
                                v = v.Replace("""", "")
                                If IsNumeric(v) Then
                                    If l.Length > CInt(v) Then l = l.Substring(0, CInt(v))
                                End If
                                l = l.Trim
                            End If
                            FormatoEti &= l & vbCrLf
                        Next
                    End If

                    ' Ñ, ñ, º and ª are swapped for the configured character codes only when that
                    ' code is above zero; otherwise the character stays as it is.
                    If _AsciimaySutilde > 0 Then
                        FormatoEti = FormatoEti.Replace("Ñ", Chr(_AsciimaySutilde))
                    End If
                    If _AsciiminSutilde > 0 Then
                        FormatoEti = FormatoEti.Replace("ñ", Chr(_AsciiminSutilde))
                    End If
                    If _AsciiCirculo > 0 Then
                        FormatoEti = FormatoEti.Replace("º", Chr(_AsciiCirculo))
                    End If
                    If _Ascii_ª > 0 Then
                        FormatoEti = FormatoEti.Replace("ª", Chr(_Ascii_ª))
                    End If

                    ' @<...> sequences are handled after the character swaps above.
                    FormatoEti = FormatoEti.STR_ReemplazaCodigosAscii("@<", ">")

                    ' {DC_code} is replaced by the result of __DigitoEan for the code with EAN_
                    ' removed, so {DC_EAN_123} and {DC_123} pass the same input. cont is not reset
                    ' here, so the 100-pass cap counts this loop together with the counter loop.
                    While InStr(FormatoEti, "{DC_") > 0
                        cont += 1
                        Dim Texto As String = FormatoEti.STR_TextoEntreTexto("{DC_", "}", 0)
                        Dim Codigo As String = Texto
                        Codigo = Codigo.Replace("EAN_", "")
                        Codigo = SL.Datos.__CodigosBarras.__DigitoEan(Codigo, 0)

                        FormatoEti = FormatoEti.Replace("{DC_" & Texto & "}", Codigo)
                        If cont > 100 Then Exit While
                    End While

                    ' {EDITAR} shows the template in an input box just before the final operations
                    ' step.
                    If InStr(FormatoEti, "{EDITAR}") > 0 Then
                        FormatoEti = FormatoEti.Replace("{EDITAR}", "")
                        SW.Util.StrInputBox("Formato etiqueta:", FormatoEti, False, False, "", True, True, False, False)
                    End If

                    ' Text between @[ and ] goes through ReemplazarOperaciones as the last step,
                    ' after all other values are in place.
                    FormatoEti = SL.Datos.ReemplazarOperaciones(FormatoEti, "@[", "]", 0)

                    Return FormatoEti
                Catch ex As Exception
                    ' The error report includes the template as it stood, and empty text is
                    ' returned.
                    SW.Util.MostrarError(ex, "ETIQUETA:" & vbCrLf & FormatoEti)
                    Return ""
                End Try

            End Function
            ''' <summary>
            ''' On first use, while _numeroEtiquetadoras is negative, printer 0 is loaded and then,
            ''' if NumEtiquetadoraDefecto is numeric, that printer is loaded as well; an error there
            ''' only shows a message with the parameter value.
            ''' </summary>
            Public ReadOnly Property EtiquetadoraActual As Etiquetadora
                Get
                    If _numeroEtiquetadoras < 0 Then
                        Dim NumEtiq As Integer
                        Dim key As String
                        NumEtiq = 0
                        CargarDatoEtiquetadora(NumEtiq)

                        key = _core.ParametroConfiguracion("NumEtiquetadoraDefecto")
                        If IsNumeric(key) Then
                            Try
                                NumEtiq = key
                                CargarDatoEtiquetadora(NumEtiq)
                            Catch ex As Exception
                                MsgBox("Error cargando datos de la etiquetadora:" & key)
                            End Try
                        End If
                    End If
                    Return _EtiquetadoraActual
                End Get
            End Property
            ''' <summary>
            ''' Reads the printer number from the parameter "NEti" plus the enum member name, e.g.
            ''' NEtiVariables for TiposEtiqueta.Variables, and returns it when it loads, otherwise
            ''' 0. A failed load warns only for a number above zero, naming the parameter.
            ''' </summary>
            Public Function CargarDatoEtiquetadora(tipoEtiqueta As TiposEtiqueta) As Integer
                Dim key As String = "NEti" & tipoEtiqueta.ToString
                Dim NumEtiq As Integer = _core.ParametroConfiguracion(key).A_Integer
                If CargarDatoEtiquetadora(NumEtiq) Then
                    Return NumEtiq
                Else
                    If NumEtiq > 0 Then MsgBox("No ha sido posible cargar la etiquetadora " & NumEtiq & " definida en el parámetro " & key)
                    Return 0
                End If
            End Function
            ''' <summary>
            ''' Asks the operator for each ~Prefix~...~ question in the label and puts the answer in
            ''' its place; an empty prefix leaves the label unchanged.
            ''' </summary>
            Public Function ReemplazaPreguntas(Etiqueta As String, Optional Prefijo As String = "VAR") As String
                Try


                    If Prefijo <> "" Then
                        Prefijo = "~" & Prefijo & "~"
                        Dim cont As Integer

                        While InStr(Etiqueta, Prefijo) > 0
                            cont += 1
                            Dim valor As String = ""
                            ' contenido is the text up to the next tilde; the same text rebuilds
                            ' the placeholder below, so all identical questions are answered by
                            ' one prompt.
                            Dim contenido As String = Etiqueta.STR_TextoEntreTexto(Prefijo, "~", 0)
                            Dim resto As String = contenido
                            If resto <> "" Then
                                ' A doubled colon is hidden as @@-@@ so it is not taken by the ':'
                                ' separator given to VCad, and comes back as a single colon in
                                ' Texto and parametros.
                                While InStr(resto, "::") > 0
                                    resto = resto.Replace("::", "@@-@@")
                                End While
                                Dim Texto As String = SL.Datos.VCad(resto, ":")
                                Dim ValorDefecto As String = SL.Datos.VCad(resto, ":")
                                Dim parametros As String = resto
                                While InStr(Texto, "@@-@@") > 0
                                    Texto = Texto.Replace("@@-@@", ":")
                                End While
                                While InStr(parametros, "@@-@@") > 0
                                    parametros = parametros.Replace("@@-@@", ":")
                                End While
                                Dim esnumero, esfecha As Boolean
                                ' This part selects the answer type: F or FECHA asks for a date,
                                ' N, NUMERO or NÚMERO for a number; any other value asks for free
                                ' text and parametros is then not applied.
                                Dim tipoP As String = ValorDefecto.ToUpper
                                Select Case tipoP
                                    Case "F", "FECHA"
                                        esfecha = True
                                    Case "N", "NUMERO", "NÚMERO"
                                        esnumero = True
                                    Case Else
                                End Select
                                ' parametros is applied only when the prompt is accepted and
                                ' parametros is not empty.
                                If SW.Util.StrInputBox(Texto, valor, esnumero, esfecha, "", False, False, esnumero, False) Then
                                    If parametros <> "" Then
                                        If esfecha Then
                                            If IsDate(valor) Then
                                                ' For dates, SQL and SQL_SH call A_Fecha with False
                                                ' and SQL_CH with True; any other value is a .NET
                                                ' date format. An answer that is not a valid date is
                                                ' left as typed.
                                                Select Case parametros.ToUpper
                                                    Case "SQL", "SQL_SH"
                                                        valor = _core.dbE.SQL.A_Fecha(CDate(valor), False)
                                                    Case "SQL_CH"
                                                        valor = _core.dbE.SQL.A_Fecha(CDate(valor), True)
                                                    Case Else
                                                        valor = Format(CDate(valor), parametros)
                                                End Select
                                            End If
                                        ElseIf esnumero Then
                                            If IsNumeric(valor) Then
                                                ' For numbers, SQL uses A_Numero and anything else
                                                ' is a numeric format, so 0.00 writes the value with
                                                ' two decimals.
                                                Select Case parametros.ToUpper
                                                    Case "SQL"
                                                        valor = _core.dbE.SQL.A_Numero(CDbl(valor))
                                                    Case Else
                                                        valor = Format(CDbl(valor), parametros)
                                                End Select
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            Etiqueta = Etiqueta.Replace(Prefijo & contenido & "~", valor)
                            ' The loop stops after 1001 questions, leaving any further ones in the
                            ' label.
                            If cont > 1000 Then Exit While
                        End While

                    End If
                    Return Etiqueta
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    ' On error the label is returned with the questions answered so far.
                    Return Etiqueta
                End Try
            End Function
        End Class
    End Class
End Class
