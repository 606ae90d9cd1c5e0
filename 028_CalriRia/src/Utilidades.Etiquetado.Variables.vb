' Fills label templates by replacing {...} placeholders with values from a sales order, weights
' and counts, countries, and pallet or box groupings. Each function takes the template text and
' returns the rewritten text, so callers chain them and later steps see what earlier ones
' produced. ReemplazarVariablesAlbV reads the order and its related rows and hands generic fields
' to ReemplazarVariablesDataRow. ReemplazarVariablesPeso funnels every number through
' ReemplazarVariableNumero. The grouping overload of _ReemplazarVariablesSSCC fills per-element
' and aggregate placeholders, and calls the aggregate overload once per SQL function. Most of them
' catch exceptions and return an empty string, so an empty result means failure rather than an
' empty template.
Imports SW.Util
Imports SL.Datos
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Utilidades
        Partial Public Class __Etiquetado
            ''' <summary>
            ''' The return value starts empty so any early exit inside the Try yields "". A missing
            ''' order shows a message and returns the template untouched, while an exception returns
            ''' "".
            ''' </summary>
            Public Function ReemplazarVariablesAlbV(FormatoEti As String, CodPedido As String) As String
                ReemplazarVariablesAlbV = ""
                Try
                    Dim tablaAlbV As String = "TB_PEDIDOS"
                    Dim tablaAlbVLinea As String = "TB_ELEM_PEDIDO"

                    ' Only the first row of the order is used. CodPedido is quoted through
                    ' PonComillas before it is concatenated into the SQL.
                    Dim Sql = "SELECT * FROM " & tablaAlbV & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(CodPedido)
                    Dim tb As DataTable, cc As DataRow
                    tb = _core.dbE.DataTable(Sql)

                    If tb Is Nothing OrElse tb.Rows.Count = 0 Then
                        DarMensaje("Pedido no encontrado")
                        Return FormatoEti
                    End If
                    cc = tb.Rows(0)


                    ' Buscar Variables de AlbV 
                    Dim NumBultos As Double = _core.dbE.A_Double(cc("TOTAL_BULTOS"))

                    ' A nonzero AlbVPreguntarBultos keeps TOTAL_BULTOS from the order. Otherwise
                    ' the bundle count comes from counting production elements linked to the
                    ' order.
                    If _core.ParametroConfiguracion("AlbVPreguntarBultos").A_Integer <> 0 Then
                        ' Preguntar bultos: No hacer nada
                    Else
                        ' Leer nº Bultos desde la tabla de bultos 
                        sql = "SELECT COUNT(ID) FROM " & _core.Empresa.ProduccionElementos.Tabla & " WHERE COD_PEDIDO_VENTA=" & CodPedido.SQL_EntreComillas

                        Dim num = _core.dbE.DimeValorCampo(sql)
                        ' The count overrides TOTAL_BULTOS only when it is positive, so an order
                        ' with no linked elements keeps the stored total.
                        If num.A_Double > 0 Then NumBultos = num.A_Double
                    End If

                    Dim NumKgs As Double = _core.dbE.A_Double(cc("TOTAL_KGS"))
                    Dim NumUnidades As Double = _core.dbE.A_Double(cc("TOTAL_UDS"))
                    Dim CodTercero As String = cc("COD_TERCERO").ToString
                    Dim NombreTercero As String = cc("NOMBRE_TERCERO").ToString.Trim
                    Dim CodTipoCentro As String = cc("TIPO_TERCERO").ToString
                    Dim CodCentroCliente As String = cc("COD_CENTRO").ToString
                    Dim NombreCentroCliente As String = cc("NOMBRE_CENTRO").ToString.Trim

                    ' Several placeholder spellings map to the same value so that templates
                    ' written with any of these names print the same field. String.Replace matches
                    ' case exactly, so {CODCLIENTE} and {CodCliente} need separate calls.
                    FormatoEti = FormatoEti.Replace("{ID}", CodPedido)
                    FormatoEti = FormatoEti.Replace("{CODTERCERO}", CodTercero)
                    FormatoEti = FormatoEti.Replace("{CODCLIENTE}", CodTercero)
                    FormatoEti = FormatoEti.Replace("{CodCliente}", CodTercero)
                    FormatoEti = FormatoEti.Replace("{CLIENTE}", NombreTercero)
                    FormatoEti = FormatoEti.Replace("{TERCERO}", NombreTercero)
                    FormatoEti = FormatoEti.Replace("{NombreTercero}", NombreTercero)
                    FormatoEti = FormatoEti.Replace("{NombreCliente}", NombreTercero)
                    ' CODIGO_DIA is converted with ToString, so a DBNull column prints as an empty
                    ' string.
                    FormatoEti = FormatoEti.Replace("{COD_DIA}", cc("CODIGO_DIA").ToString)


                    ' The address parts start empty and are then read from whatever DimeDireccion
                    ' leaves in them for this customer, centre type and centre.
                    Dim Direccion As String = ""
                    Dim Direccion2 As String = ""
                    Dim Poblacion As String = ""
                    Dim Provincia As String = ""

                    _core.Empresa.Clientes.DimeDireccion(CodTercero, CodCentroCliente, CodTipoCentro, Direccion, Direccion2, "", Poblacion, Provincia)


                    ' The two address lines are joined with a single space, so an empty Direccion2
                    ' leaves a trailing space.
                    FormatoEti = FormatoEti.Replace("{DIRECC}", Direccion & " " & Direccion2)
                    FormatoEti = FormatoEti.Replace("{Direccion}", Direccion & " " & Direccion2)
                    FormatoEti = FormatoEti.Replace("{POBL}", Poblacion)
                    FormatoEti = FormatoEti.Replace("{Poblacion}", Poblacion)
                    FormatoEti = FormatoEti.Replace("{PROVIN}", Provincia)
                    FormatoEti = FormatoEti.Replace("{Provincia}", Provincia)

                    FormatoEti = FormatoEti.Replace("{CodCentro}", CodCentroCliente)
                    FormatoEti = FormatoEti.Replace("{CODCENTRO}", CodCentroCliente)
                    FormatoEti = FormatoEti.Replace("{CodCentroCliente}", CodCentroCliente)
                    FormatoEti = FormatoEti.Replace("{CENTRO}", NombreCentroCliente)
                    FormatoEti = FormatoEti.Replace("{NombreCentro}", NombreCentroCliente)
                    FormatoEti = FormatoEti.Replace("{NombreCentroCliente}", NombreCentroCliente)

                    ' {FECHA} is not resolved here. It is rewritten into the generic
                    ' {AlbV:FECHA_ENTREGA:dd/MM/yyyy} form, which the ReemplazarVariablesDataRow
                    ' call below then fills from the order row. Moving this line after that call
                    ' would leave the rewritten placeholder in the output.
                    FormatoEti = FormatoEti.Replace("{FECHA}", "{AlbV:FECHA_ENTREGA:dd/MM/yyyy}")
                    FormatoEti = FormatoEti.Replace("{RUTA}", cc("COD_RUTA").ToString)

                    ' The order lines are only queried when {LOTE} is present. The query reads
                    ' LOTE of the last line (highest SIGES_NMLINEA) with a non-null lot.
                    If InStr(FormatoEti, "{LOTE}") > 0 Then
                        Dim vloteUltimoLote As String = _core.dbE.DimeValorCampo("SELECT LOTE FROM " & tablaAlbVLinea & " WHERE COD_PEDIDO=" & CodPedido.SQL_EntreComillas & " AND LOTE IS NOT NULL ORDER BY SIGES_NMLINEA DESC")
                        FormatoEti = FormatoEti.Replace("{LOTE}", vloteUltimoLote)
                    End If

                    ' Every remaining {AlbV:...} placeholder is resolved against the order row.
                    ' This includes the {FECHA} rewrite above.
                    FormatoEti = ReemplazarVariablesDataRow(FormatoEti, "AlbV", cc)

                    ' Reemplazar campos de la tabla TB_TERCEROS
                    If InStr(FormatoEti, "{Cliente:") > 0 Then ' Si hay alguna variable del tipo {Cliente:
                        ' The customer table is read only when some {Cliente: placeholder is
                        ' present. If no row matches, those placeholders stay in the text.
                        sql = "SELECT * FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas
                        tb = _core.dbE.DataTable(sql)
                        If tb Is Nothing OrElse tb.Rows.Count = 0 Then
                        Else
                            Dim cliente As DataRow = tb.Rows(0)
                            FormatoEti = ReemplazarVariablesDataRow(FormatoEti, "Cliente", cliente)
                        End If
                    End If

                    If InStr(FormatoEti, "{Centro:") > 0 Then ' Si hay alguna variable del tipo {Centro:
                        ' The centre row is keyed by customer, centre type and centre code
                        ' together. As with Cliente, an unmatched row leaves the {Centro:
                        ' placeholders as they are.
                        sql = "SELECT * FROM " & _core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & CodTercero.SQL_EntreComillas & " AND COD_TIPO=" &
                             CodTipoCentro.SQL_EntreComillas & " AND COD_CENTRO=" & CodCentroCliente.SQL_EntreComillas

                        tb = _core.dbE.DataTable(sql)
                        If tb Is Nothing OrElse tb.Rows.Count = 0 Then
                        Else
                            Dim centro As DataRow = tb.Rows(0)
                            FormatoEti = ReemplazarVariablesDataRow(FormatoEti, "Centro", centro)
                        End If
                    End If

                    Return FormatoEti

                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try

            End Function
            ''' <summary>
            ''' Fills weight and count placeholders, formatting every weight with _core.FormatoPeso.
            ''' Returns "" after showing the error if anything throws.
            ''' </summary>
            Public Function ReemplazarVariablesPeso(FormatoEti As String, Cantidad As Double, Ud As String, Neto As Double, Tara As Double, NumeroPiezas As Double,
                                                NetoOrigen As Double, TaraOrigen As Double, NetoDestino As Double, TaraDestino As Double) As String
                Try
                    ' Gross weight is derived rather than passed in. For example, Tara 1.2 and
                    ' Neto 10 give {BRUTO} = 11.2, formatted with FormatoPeso.
                    Dim bruto As Double = Tara + Neto
                    ' {UDM} is replaced before the UD variable further down, so the "{UD" prefix
                    ' check in ReemplazarVariableNumero no longer finds {UDM} in the text.
                    FormatoEti = FormatoEti.Replace("{UDM}", Ud)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "CANTIDAD", Cantidad)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "TARA", Tara, _core.FormatoPeso)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "BRUTO", bruto, _core.FormatoPeso)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "NETO", Neto, _core.FormatoPeso)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "NetoOrigen", NetoOrigen, _core.FormatoPeso)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "TaraOrigen", TaraOrigen, _core.FormatoPeso)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "NetoDestino", NetoDestino, _core.FormatoPeso)
                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "TaraDestino", TaraDestino, _core.FormatoPeso)


                    FormatoEti = ReemplazarVariableNumero(FormatoEti, "PIEZAS", NumeroPiezas)
                    ' {UD} prints the formatted net weight only when Neto is 0, which gives the
                    ' zero weight. Any other net weight makes {UD} print the piece count. For
                    ' example, Neto 12.5 with 3 pieces gives "3".
                    If Neto = 0 Then
                        FormatoEti = ReemplazarVariableNumero(FormatoEti, "UD", Neto, _core.FormatoPeso)
                    Else
                        FormatoEti = ReemplazarVariableNumero(FormatoEti, "UD", NumeroPiezas)
                    End If

                    Return FormatoEti

                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try

            End Function
            ''' <summary>
            ''' Replaces {Variable} and its suffixed variants with Valor. Without FormatoDefecto,
            ''' the number is converted to text by Visual Basic's default conversion. On any
            ''' exception it returns "" without showing a message.
            ''' </summary>
            Public Function ReemplazarVariableNumero(FormatoEti As String, Variable As String, Valor As Double, Optional FormatoDefecto As String = "") As String
                Try
                    Dim v As String

                    If FormatoDefecto <> "" Then
                        v = Format(Valor, FormatoDefecto)
                    Else
                        v = Valor
                    End If

                    FormatoEti = FormatoEti.Replace("{" & Variable & "}", v)

                    ' The whole block of suffixed variants is skipped unless some placeholder
                    ' still starts with "{Variable" after the plain replacement.
                    If InStr(FormatoEti, "{" & Variable) > 0 Then
                        ' - Si hay alguna variable del tipo {Neto....

                        ' Formato sin decimales
                        If InStr(FormatoEti, "{" & Variable & "_KG}") > 0 Then
                            ' A zero value removes the _KG placeholder entirely rather than
                            ' printing "0 KG". A nonzero value reuses v, so it carries
                            ' FormatoDefecto when one was given.
                            If Valor <> 0 Then FormatoEti = FormatoEti.Replace("{" & Variable & "_KG}", v & " KG") Else FormatoEti = FormatoEti.Replace("{" & Variable & "_KG}", "")
                        End If

                        If InStr(FormatoEti, "{" & Variable & ":" & Variable & "_KG}") > 0 Then
                            If Valor <> 0 Then FormatoEti = FormatoEti.Replace("{" & Variable & ":" & Variable & "_KG}", Variable & ": " & v & " KG") Else FormatoEti = FormatoEti.Replace("{" & Variable & ":" & Variable & "_KG}", "")
                        End If
                        ' Zero-padded integer forms. For example, with Valor 12.34, {NETO3} gives
                        ' "012" and {NETO5} gives "00012".
                        FormatoEti = FormatoEti.Replace("{" & Variable & "2}", Format(Valor, "00"))
                        FormatoEti = FormatoEti.Replace("{" & Variable & "3}", Format(Valor, "000"))
                        FormatoEti = FormatoEti.Replace("{" & Variable & "4}", Format(Valor, "0000"))
                        FormatoEti = FormatoEti.Replace("{" & Variable & "5}", Format(Valor, "00000"))
                        If InStr(FormatoEti, "{" & Variable & ":" & Variable & "_UD}") > 0 Then
                            If Valor <> 0 Then FormatoEti = FormatoEti.Replace("{" & Variable & ":" & Variable & "_UD}", Variable & ": " & v & " UD") Else FormatoEti = FormatoEti.Replace("{" & Variable & ":" & Variable & "_UD}", "")
                        End If
                        If InStr(FormatoEti, "{" & Variable & ":" & Variable & "_KG}") > 0 Then
                            If Valor <> 0 Then FormatoEti = FormatoEti.Replace("{" & Variable & ":" & Variable & "_KG}", Variable & ": " & v & " UD") Else FormatoEti = FormatoEti.Replace("{" & Variable & ":" & Variable & "_KG}", "")
                        End If

                        Dim decimales As String

                        ' Formato con decimales para imprimir KG Sin el separador decimal
                        If InStr(FormatoEti, "{" & Variable & "2D}") > 0 Then
                            decimales = Format(Valor, "0.00")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "2D}", decimales)
                        End If
                        If InStr(FormatoEti, "{" & Variable & "3D}") > 0 Then
                            decimales = Format(Valor, "0.000")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "3D}", decimales)
                        End If
                        If InStr(FormatoEti, "{" & Variable & "3+1D}") > 0 Then
                            decimales = Format(Valor, "000.0")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "3+1D}", decimales)
                        End If
                        If InStr(FormatoEti, "{" & Variable & "3+2D}") > 0 Then
                            decimales = Format(Valor, "000.00")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "3+2D}", decimales)
                        End If
                        If InStr(FormatoEti, "{" & Variable & "3+3D}") > 0 Then
                            decimales = Format(Valor, "000.000")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "3+3D}", decimales)
                        End If
                        If InStr(FormatoEti, "{" & Variable & "2+1D}") > 0 Then
                            decimales = Format(Valor, "00.0")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "2+1D}", decimales)
                        End If
                        If InStr(FormatoEti, "{" & Variable & "2+2D}") > 0 Then
                            decimales = Format(Valor, "00.00")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "2+2D}", decimales)
                        End If
                        If InStr(FormatoEti, "{" & Variable & "2+3D}") > 0 Then
                            decimales = Format(Valor, "00.000")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "2+3D}", decimales)
                        End If

                        If InStr(FormatoEti, "{" & Variable & "4+2D}") > 0 Then
                            decimales = Format(Valor, "0000.00")
                            decimales = decimales.Replace(_core.SeparadorDecimal, "")
                            FormatoEti = FormatoEti.Replace("{" & Variable & "4+2D}", decimales)
                        End If

                    End If

                    Return FormatoEti

                Catch ex As Exception
                    Return ""
                End Try

            End Function
            ''' <summary>
            ''' Each placeholder name is built from TipoPais. An empty Valor blanks every country
            ''' placeholder for that type.
            ''' </summary>
            Public Function ReemplazarVariablePais(FormatoEti As String, Parte As String, TipoPais As String, Valor As String) As String
                ' Si Valor="" : No hace conversión
                ' Si Valor=ISO Alfa Num o Nombre, obtiene el nombre del pais y los códigos ISO y reemplaza estos valoes en FormatoEtis
                ' Si no coincide con los códigos : el nombre del pais es el mismo valor y los códigos salen en blanco
                '{PAIS_ORI}
                '{COD_PAIS_ORI}
                '{PAIS_ORI_ISO_ALFA}
                '{PAIS_ORI_ISO_NUM}
                '  TipoPais: PAIS_ORI  o PAIS_CRI


                Try
                    Dim ISO_ALFA As String = ""
                    Dim ISO_NUM As String = ""
                    Dim NOMBRE_PAIS As String = ""
                    Dim COD_PAIS_EN_CAB As String = ""

                    ' The check looks for TipoPais without braces, so any text containing it
                    ' enables the replacements below.
                    If InStr(FormatoEti, TipoPais) > 0 Then
                        If Valor <> "" Then
                            ' One query matches Valor against the country code, the name or the
                            ' ISO alpha code, so callers may pass any of the three. Only the
                            ' values of the first matching row are read.
                            Dim sql = "SELECT CODISOALFA,CODISONUM,Nombre,PAIS FROM L_Paises WHERE PAIS=" & _core.dbE.SQL.PonComillas(Valor) &
                                                                    " OR Nombre=" & _core.dbE.SQL.PonComillas(Valor) &
                                                                    " OR CodIsoAlfa=" & _core.dbE.SQL.PonComillas(Valor)
                            Dim campos = _core.dbComunes.DimeValorCampos(sql)
                            ' With no matching row, the input itself is printed as the country
                            ' name and the codes stay empty.
                            If campos Is Nothing Then
                                NOMBRE_PAIS = Valor
                            Else
                                ISO_ALFA = campos(0).ToString
                                ISO_NUM = campos(1).ToString
                                NOMBRE_PAIS = campos(2).ToString
                                COD_PAIS_EN_CAB = campos(3).ToString
                            End If
                        End If
                        FormatoEti = FormatoEti.Replace("{" & TipoPais & "}", NOMBRE_PAIS)
                        FormatoEti = FormatoEti.Replace("{COD_" & TipoPais & "}", COD_PAIS_EN_CAB)
                        ' Only PAIS_ORI and PAIS_CRI have a phrase placeholder. The phrase is
                        ' removed when there is no country name, so the label never prints a bare
                        ' "NACIDO EN ".
                        Select Case TipoPais
                            Case "PAIS_ORI"
                                If NOMBRE_PAIS = "" Then
                                    FormatoEti = FormatoEti.Replace("{NACIDO_EN_PAIS_ORI}", "")
                                Else
                                    FormatoEti = FormatoEti.Replace("{NACIDO_EN_PAIS_ORI}", "NACIDO EN " & NOMBRE_PAIS)
                                End If

                            Case "PAIS_CRI"
                                If NOMBRE_PAIS = "" Then
                                    FormatoEti = FormatoEti.Replace("{CRIADO_EN_PAIS_CRI}", "")
                                Else
                                    FormatoEti = FormatoEti.Replace("{CRIADO_EN_PAIS_CRI}", "CRIADO EN " & NOMBRE_PAIS)
                                End If
                        End Select


                        ' The ISO placeholders are replaced only when some "TipoPais_ISO_" text is
                        ' present.
                        If InStr(FormatoEti, TipoPais & "_ISO_") > 0 Then
                            FormatoEti = FormatoEti.Replace("{" & TipoPais & "_ISO_ALFA}", ISO_ALFA)
                            FormatoEti = FormatoEti.Replace("{" & TipoPais & "_ISO_NUM}", ISO_NUM)
                        End If
                    End If
                    Return FormatoEti

                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try

            End Function
            ''' <summary>
            ''' Resolves {Tipo:Op:field} and {Tipo:Op:field:format} placeholders with one SQL
            ''' aggregate over the elements whose grouping column equals sscc. For example,
            ''' {Palet:Sum:KGS:"0.00"} runs SELECT Sum(KGS) AS KGS FROM tablaElementos WHERE
            ''' COD_PALET='&lt;sscc&gt;' and prints the result with format 0.00.
            ''' </summary>
            Private Function _ReemplazarVariablesSSCC(formatoEti As String, tipo As __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones, operacionAgregado As String, sscc As String, tablaElementos As String) As String
                Dim tVariable As String = tipo.ToString & ":" & operacionAgregado
                Dim iGrupo As String
                ' The grouping column depends on the type. Any other enum value shows a message
                ' and leaves the template unchanged.
                Select Case tipo
                    Case __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Palet
                        iGrupo = "COD_PALET"
                    Case __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Caja
                        iGrupo = "CodCaja"
                    Case Else
                        MsgBox("Tipo de agrupación incorrecto: " & tipo)
                        Return formatoEti
                End Select

                ' The operation is spliced straight into the SQL, so only these five aggregate
                ' names are accepted, case-insensitively. Anything else returns the template as
                ' is.
                Select Case operacionAgregado.ToUpper
                    Case "SUM", "MIN", "MAX", "COUNT", "AVG"
                        ' Ok
                    Case Else
                        Return formatoEti
                End Select

                Dim resultadoFinal As String
                If InStr(formatoEti, tVariable) > 0 Then
                    Dim iteraciones As Integer
                    ' Each pass handles the first remaining placeholder for this type and
                    ' operation. Every branch removes or replaces that exact text, which is what
                    ' lets the loop end. The 1000-pass cap stops it if a replacement keeps
                    ' reinserting the pattern.
                    Do While InStr(formatoEti, "{" & tVariable & ":") > 0
                        iteraciones += 1
                        If iteraciones > 1000 Then
                            MsgBox("Hay más de 1000 iteraciones reemplazando variables!!!" & vbNewLine & formatoEti)
                            Exit Do
                        End If
                        ' This gets the text between the prefix and the next closing brace, for
                        ' example KGS:"0.00". A colon in it means a format follows the field name.
                        Dim operacionCampoFormato As String = STR_TextoEntreTexto(formatoEti, "{" & tVariable & ":", "}")
                        Dim campoTmp As String
                        Dim formatoCampo As String
                        If InStr(operacionCampoFormato, ":") > 0 Then
                            formatoCampo = operacionCampoFormato
                            campoTmp = VCad(formatoCampo, ":")
                            ' A format wrapped in double quotes has them stripped, so "0.00"
                            ' becomes 0.00 before it is passed to Format.
                            If formatoCampo <> "" AndAlso formatoCampo.Length > 1 AndAlso formatoCampo.Substring(0, 1) = Chr(34) AndAlso formatoCampo.Substring(formatoCampo.Length - 1) = Chr(34) Then
                                formatoCampo = formatoCampo.Substring(1, formatoCampo.Length - 2)
                            End If
                        Else
                            formatoCampo = ""
                            campoTmp = operacionCampoFormato
                        End If
                        ' The field name is also spliced into the SQL, so names with characters
                        ' other than letters, digits or underscores are dropped from the template
                        ' instead of being queried.
                        If Not _EsNombreCampo(campoTmp) Then
                            formatoEti = formatoEti.Replace("{" & tVariable & ":" & operacionCampoFormato & "}", "")
                            Continue Do
                        End If
                        Dim sql As String = "SELECT " & operacionAgregado & "(" & campoTmp & ") AS " & campoTmp & " FROM " & tablaElementos &
                                    " WHERE " & iGrupo & "=" & sscc.SQL_EntreComillas
                        ' If the query yields no row the placeholder is removed. A NULL aggregate,
                        ' such as a Sum over no elements, prints an empty string.
                        Dim dr = _core.dbE.DimeDataRow(sql)
                        If dr Is Nothing Then
                            formatoEti = formatoEti.Replace("{" & tVariable & ":" & operacionCampoFormato & "}", "")
                        Else
                            If IsDBNull(dr(campoTmp)) Then
                                resultadoFinal = ""
                            Else
                                If formatoCampo = "" Then
                                    resultadoFinal = dr(campoTmp).ToString
                                Else
                                    resultadoFinal = Format(dr(campoTmp), formatoCampo)
                                End If

                            End If
                            formatoEti = formatoEti.Replace("{" & tVariable & ":" & operacionCampoFormato & "}", resultadoFinal)
                        End If
                    Loop
                End If
                Return formatoEti
            End Function

            ''' <summary>
            ''' A field name counts as valid only when it is non-empty and made entirely of letters,
            ''' digits and underscores. Char.IsLetterOrDigit also accepts non-ASCII letters.
            ''' </summary>
            Private Function _EsNombreCampo(nombre As String) As Boolean
                If String.IsNullOrEmpty(nombre) Then Return False
                For Each c As Char In nombre
                    If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then Return False
                Next
                Return True
            End Function

            ''' <summary>
            ''' Fills grouping placeholders for the pallet or box identified by drId. Up to the
            ''' first 15 elements become {Id01:...} to {Id15:...} variables, and aggregate
            ''' placeholders are either computed in SQL or rewritten to the {Id:...} form. Errors
            ''' show a message and return the template as it stood at that point.
            ''' </summary>
            Private Function _ReemplazarVariablesSSCC(formatoEti As String, tipo As __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones, tablaElementos As String, drId As DataRow) As String
                ' {CAJA:Codigo} = CAJA:
                ' {CAJA:NumRegistros}
                ' {CAJA:Sum:Uds...}
                ' {CAJA:Sum:Kgs....}
                ' {Id01:Uds}
                Try
                    Dim tVariable As String = tipo.ToString

                    Dim iGrupo As String = ""
                    Select Case tipo
                        Case __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Palet
                            iGrupo = "COD_PALET"
                        Case __Empresa.__ProduccionAgrupaciones.TipoAgrupaciones.Caja
                            iGrupo = "CodCaja"
                        Case Else
                            MsgBox("Tipo de agrupación incorrecto: " & tipo)
                            Return formatoEti
                    End Select

                    Dim sscc As String
                    ' A null drId gives an empty grouping code, which skips the element lookup and
                    ' treats the grouping as a single record.
                    If drId Is Nothing Then
                        sscc = ""
                    Else
                        sscc = drId(iGrupo).ToString
                    End If

                    Dim numReg As Integer
                    If sscc = "" Then
                        numReg = 1
                    Else
                        ' The elements are loaded only when a {Tipo: placeholder exists. Otherwise
                        ' the function returns at once, without touching any Id or aggregate
                        ' placeholders.
                        If InStr(formatoEti, "{" & tVariable & ":") > 0 Then
                            Dim elem As DataTable = _core.Empresa.ProduccionAgrupaciones.DimeElementos(sscc, tipo, tablaElementos, "ID")
                            If elem Is Nothing Then
                                numReg = 0
                            Else
                                ' A failed lookup counts as zero elements. That keeps the loop
                                ' below from indexing elem, because numReg >= n is then never
                                ' true.
                                numReg = elem.Rows.Count
                            End If
                            formatoEti = formatoEti.Replace("{" & tVariable & ":NumRegistros}", numReg.ToString)

                            ' numReg : Reemplaza solo 15
                            For n = 1 To 15
                                ' Slots beyond the element count receive Nothing as their row.
                                ' Slots with no {IdNN: placeholder in the template skip the
                                ' per-element read entirely.
                                If InStr(formatoEti, "{Id" & Format(n, "00") & ":") > 0 Then
                                    Dim idElemento As String
                                    Dim drElemento As DataRow
                                    If numReg >= n Then
                                        idElemento = elem.Rows(n - 1)("Id").ToString
                                        drElemento = _core.Empresa.ProduccionElementos.DimeDatarow(idElemento, "*", tablaElementos)
                                    Else
                                        idElemento = ""
                                        drElemento = Nothing
                                    End If
                                    formatoEti = ReemplazarVariablesDataRow(formatoEti, "Id" & Format(n, "00"), drElemento)
                                End If
                            Next
                        Else
                            ' No está la variable de la Agrupación
                            Return formatoEti
                        End If
                    End If

                    ' With one element or none, the aggregate placeholders are not queried. Their
                    ' prefix is rewritten to {Id:, so {Palet:Sum:KGS} becomes {Id:KGS}. The match
                    ' is case-sensitive, so only the Sum, Min, Max, Count and Avg spellings are
                    ' rewritten.
                    If numReg <= 1 Then
                        formatoEti = formatoEti.Replace("{" & tVariable & ":Sum:", "{Id:")
                        formatoEti = formatoEti.Replace("{" & tVariable & ":Min:", "{Id:")
                        formatoEti = formatoEti.Replace("{" & tVariable & ":Max:", "{Id:")
                        formatoEti = formatoEti.Replace("{" & tVariable & ":Count:", "{Id:")
                        formatoEti = formatoEti.Replace("{" & tVariable & ":Avg:", "{Id:")
                    Else
                        ' With several elements, each aggregate is resolved by its own call. The
                        ' calls run in a fixed order, and each one sees the text left by the
                        ' previous one.
                        formatoEti = _ReemplazarVariablesSSCC(formatoEti, tipo, "Sum", sscc, tablaElementos)
                        formatoEti = _ReemplazarVariablesSSCC(formatoEti, tipo, "Min", sscc, tablaElementos)
                        formatoEti = _ReemplazarVariablesSSCC(formatoEti, tipo, "Max", sscc, tablaElementos)
                        formatoEti = _ReemplazarVariablesSSCC(formatoEti, tipo, "Count", sscc, tablaElementos)
                        formatoEti = _ReemplazarVariablesSSCC(formatoEti, tipo, "Avg", sscc, tablaElementos)
                    End If

                    Return formatoEti

                Catch ex As Exception
                    MostrarError(ex)
                    Return formatoEti
                End Try
            End Function
        End Class

    End Class
End Class
