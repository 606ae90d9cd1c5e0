' Loads label template files and fills their {Prefix:Field} placeholders from database rows.
' LeerEtiqueta reads a file in the configured encoding, splits off its first line as a comment and
' swaps CRLF for the configured line-break sequence. For typed labels it then calls SeparaLayout,
' which prints an embedded layout block and returns the rest of the text. Each ReemplazarVariables
' method turns a key (article, family, order, supplier, customer) into a DataRow and passes it to
' ReemplazarVariablesDataRow, which does the actual substitution. The class fields cache the
' resolved line-break sequence and the last article and family rows, so repeated calls for the
' same code skip the database.
#If Not NET40Permitido Then
Imports SL
#End If
Imports SW
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Utilidades
        Partial Public Class __Etiquetado

            ''' <summary>
            ''' Resolved line-break sequence that replaces CRLF in loaded labels. It is read from
            ''' configuration only once, and then only while the flag below is False; nothing here
            ''' resets the flag, so a configuration change after the first read is not picked up.
            ''' </summary>
            Private Ultimo_CharSaltoLineaEti As String
            Private Ultimo_UsaCharSaltoLineaEti As Boolean

            ''' <summary>
            ''' One-entry caches of the last article and family looked up by code. A code with no
            ''' match caches Nothing, so a failed lookup for that same code is not retried on the
            ''' next call.
            ''' </summary>
            Private Ultimo_CodArticuloDR As String
            Private Ultimo_ArticuloDR As DataRow
            Private Ultimo_CodFamiliaDR As String
            Private Ultimo_FamiliaDR As DataRow

            ''' <summary>
            ''' Returns "" when the file is missing or when any step throws; otherwise returns the
            ''' label text, or the text after the layout block for typed labels. Comentario receives
            ''' the first line of the file.
            ''' </summary>
            Public Function LeerEtiqueta(tipo As TiposEtiqueta, archivo As String, Optional ByRef Comentario As String = "", Optional NoReemplazarCharSaltoLinea As Boolean = False) As String
                Try
                    If Not IO.File.Exists(archivo) Then
                        MsgBox("Archivo no encontrado: " & archivo)
                        Return ""
                    End If

                    ' Maps the EtiCharSaltoLinea setting to characters. "13+10" gives CR followed
                    ' by LF. "0" gives an empty sequence, which turns replacement off. An unset
                    ' value falls back to CR alone. Any other value is read as '+'-separated
                    ' character codes, so "27+64" yields two characters with those codes.
                    If Not Ultimo_UsaCharSaltoLineaEti Then
                        Ultimo_CharSaltoLineaEti = _core.ParametroConfiguracion("EtiCharSaltoLinea")
                        Select Case Ultimo_CharSaltoLineaEti
                            Case "0"
                                Ultimo_CharSaltoLineaEti = ""
                            Case "13" ' RETORNO
                                Ultimo_CharSaltoLineaEti = Chr(13)
                            Case "10" ' SALTO
                                Ultimo_CharSaltoLineaEti = Chr(10)
                            Case "13+10" ' RETORNO+SALTO
                                Ultimo_CharSaltoLineaEti = Chr(13) & Chr(10)
                            Case "10+13" ' SALTO+RETORNO
                                Ultimo_CharSaltoLineaEti = Chr(10) & Chr(13)
                            Case "" ' NO hay
                                Ultimo_CharSaltoLineaEti = Chr(13)
                            Case Else ' VALOR ASCII
                                Dim vcad As String = Ultimo_CharSaltoLineaEti
                                Ultimo_CharSaltoLineaEti = ""
                                ' Each Datos.VCad call splits off the next '+'-separated code from
                                ' vcad, so the loop ends once every code has been consumed.
                                Do While vcad <> ""
                                    Ultimo_CharSaltoLineaEti &= Chr(Datos.VCad(vcad, "+").A_Integer)
                                Loop
                        End Select
                        Ultimo_UsaCharSaltoLineaEti = True
                    End If

                    Dim eti As String
                    Dim sCodificacion As String
                    ' ETI_Codificacion picks the encoding. Empty uses ReadAllText's default, which
                    ' is UTF-8 with byte-order-mark detection. An unknown name shows a warning
                    ' listing the valid names and then also falls back to the default.
                    sCodificacion = _core.ParametroConfiguracion("ETI_Codificacion")
                    Select Case sCodificacion
                        Case "UTF7"
                            eti = IO.File.ReadAllText(archivo, System.Text.Encoding.UTF7)
                        Case "UTF8"
                            eti = IO.File.ReadAllText(archivo, System.Text.Encoding.UTF8)
                        Case "Unicode"
                            eti = IO.File.ReadAllText(archivo, System.Text.Encoding.Unicode)
                        Case "UTF32"
                            eti = IO.File.ReadAllText(archivo, System.Text.Encoding.UTF32)
                        Case "ASCII"
                            eti = IO.File.ReadAllText(archivo, System.Text.Encoding.ASCII)
                        Case "BIG", "BigEndianUnicode"
                            eti = IO.File.ReadAllText(archivo, System.Text.Encoding.BigEndianUnicode)
                        Case ""
                            eti = IO.File.ReadAllText(archivo)
                        Case Else
                            MsgBox("Codificación incorrecta en ETI_Codificacion" & vbCrLf & "Codificaciones: UTF7, UTF8, UTF32, Unicode, ASCII, BigEndianUnicode")
                            eti = IO.File.ReadAllText(archivo)
                    End Select
                    ' Comentario is taken from the raw text before any line-break replacement, so
                    ' it is split on the original CRLF.
                    Comentario = Datos.VCad(eti, vbCrLf)
                    ' The replacement is skipped when the sequence resolved to "" (setting "0") or
                    ' when the caller asks to keep CRLF.
                    If Ultimo_CharSaltoLineaEti <> "" And Not NoReemplazarCharSaltoLinea Then eti = eti.Replace(vbCrLf, Ultimo_CharSaltoLineaEti)

                    ' Untyped labels are returned whole, so any layout markers stay in the text
                    ' and nothing is printed.
                    If tipo = TiposEtiqueta.Sin_definir Then Return eti

                    Return SeparaLayout(tipo, eti)

                Catch ex As Exception
                    Util.MostrarError(ex, "Archivo:" & archivo)
                    Return ""
                End Try
            End Function

            Public Function SeparaLayout(Tipo As TiposEtiqueta, ByRef Etiqueta As String, Optional ByRef Layout As String = "") As String
                Try
                    Dim texto As String = Etiqueta
                    Dim p As Integer = InStr(texto, "/**LAYOUT**/")
                    If p = 0 Then Return Etiqueta
                    Dim p2 As Integer = InStr(texto, "/**LAYOUT END**/")
                    If p2 = 0 Then
                        MsgBox("No se ha marcado el fin del LAYOUT de la etiqueta")
                        Return Etiqueta
                    End If
                    Layout = Mid(texto, p + 13, p2 - p - 13)
                    _core.Utilidades.Etiquetado.ImprimeEtiqueta(Tipo, Layout, 1, Nothing, 0)
                    ' The end marker is 16 characters long and one more character after it is
                    ' dropped. In the example above, Right(texto, 36-16-16) returns "BODY".
                    Return Right(texto, Len(texto) - p2 - 16)
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return Etiqueta
                End Try
            End Function

            ''' <summary>
            ''' Replaces every {Prefijo:Field} or {Prefijo:Field:"format"} token with the row's
            ''' value. Each pass handles the first remaining token and replaces all identical copies
            ''' of it. With DR Nothing, all tokens of this prefix are removed. A field that is not a
            ''' column of DR makes the indexer throw, and the partly replaced text is then returned.
            ''' </summary>
            Public Function ReemplazarVariablesDataRow(FormatoEti As String, Prefijo As String, DR As DataRow) As String
                Try
                    Dim contador As Integer

                    Do While InStr(FormatoEti, "{" & Prefijo & ":") > 0
                        contador += 1
                        ' The loop runs until no token with this prefix remains. The cap stops it,
                        ' with a warning, if a substituted value brings back a token of the same
                        ' prefix or a token is never removed.
                        If contador > 1000 Then MsgBox("Hay más de 1000 iteraciones reemplazando variables!!!" & vbCrLf & FormatoEti) : Exit Do

                        Dim IDVar As String = STR_TextoEntreTexto(FormatoEti, "{" & Prefijo & ":", "}", 0)
                        If DR Is Nothing Then
                            FormatoEti = FormatoEti.Replace("{" & Prefijo & ":" & IDVar & "}", "")
                        Else
                            Dim formato As String = ""
                            Dim CAMPO As String = IDVar
                            ' Splits the field from an optional format. For IDVar PRECIO:"0.00",
                            ' CAMPO becomes PRECIO and formato becomes "0.00" with its surrounding
                            ' quotes stripped. A format without quotes is passed through as
                            ' written.
                            If InStr(IDVar, ":") > 0 Then
                                formato = IDVar
                                CAMPO = Datos.VCad(formato, ":") ' Extro de IDVar el campo con el formato
                                If formato <> "" Then
                                    If formato.Length > 1 Then ' Hay algo mas que las ""
                                        If formato.Substring(0, 1) = """" AndAlso formato.Substring(formato.Length - 1) = """" Then
                                            formato = formato.Substring(1, formato.Length - 2) ' Quito las ""
                                        End If
                                    End If
                                End If
                            Else
                                CAMPO = IDVar
                                formato = ""
                            End If

                            Dim valor As String = ""
                            ' A DBNull value becomes "". Otherwise the value is either ToString'd
                            ' or passed through VB Format with the given pattern.
                            If IsDBNull(DR(CAMPO)) Then
                                valor = ""
                            Else
                                If formato = "" Then
                                    valor = DR(CAMPO).ToString
                                Else
                                    valor = Format(DR(CAMPO), formato)
                                End If
                            End If

                            ' An empty COD_PALET field gets a newly generated SSCC, which is
                            ' written back to the production elements table by the row's ID. The
                            ' row therefore needs an ID column. Only the table is updated, not
                            ' this DataRow.
                            If CAMPO.ToUpper = "COD_PALET" And valor = "" Then
                                valor = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False, "")
                                _core.dbE.EjecutarSql("UPDATE " & _core.Empresa.ProduccionElementos.Tabla & " SET COD_PALET=" & _core.dbE.SQL.PonComillas(valor) & " WHERE ID=" & _core.dbE.SQL.PonComillas(DR("ID").ToString), False)
                                _core.Utilidades.Etiquetado.ReemplazarVariablesId("", ".", "", Nothing, "")
                            End If

                            FormatoEti = FormatoEti.Replace("{" & Prefijo & ":" & IDVar & "}", valor)
                        End If
                    Loop

                    Return FormatoEti
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return FormatoEti
                End Try
            End Function

            ''' <summary>
            ''' Overload with a caller-chosen prefix. It queries ARTICULOS on every call, without
            ''' the cache. When no row matches, every token with this prefix is blanked.
            ''' </summary>
            Public Function ReemplazarVariablesArticulo(formatoEti As String, codArticulo As String, prefijo As String) As String
                Try
                    Dim sql As String = "SELECT * FROM " & _core.dbE.SQL.ColocarPrefijoTabla("ARTICULOS") & " WHERE COD_ARTICULO=" & _core.dbE.SQL.PonComillas(codArticulo)
                    Dim dt As DataTable = _core.dbE.DataTable(sql, Nothing, "Table", False)
                    If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                        Dim dr As DataRow = dt.Rows(0)

                        ' EAN tokens are replaced before the generic pass, which would otherwise
                        ' try to read columns named EAN12 and EAN13. EAN12 is the first 12
                        ' characters of COD_EAN. EAN13 appends a check digit only when COD_EAN is
                        ' exactly 12 characters; a 13-character code is used as it is.
                        If InStr(formatoEti, "{" & prefijo & ":EAN") > 0 Then
                            Dim ean As String

                            ean = dr("COD_EAN").ToString
                            Dim EAN12 As String = ean
                            If ean <> "" Then
                                If ean.Length > 12 Then EAN12 = EAN12.Substring(0, 12)
                            End If
                            formatoEti = formatoEti.Replace("{" & prefijo & ":EAN12}", EAN12)
                            formatoEti = formatoEti.Replace("{" & prefijo & ":EAN}", ean)

                            If ean.Length = 12 Then ean = ean & Datos.__CodigosBarras.__DigitoEan(ean, 0)
                            formatoEti = formatoEti.Replace("{" & prefijo & ":EAN13}", ean)
                        End If

                        formatoEti = ReemplazarVariablesDataRow(formatoEti, prefijo, dr)
                    Else
                        formatoEti = ReemplazarVariablesDataRow(formatoEti, prefijo, Nothing)
                    End If

                    Return formatoEti
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Prefix-free overload. It maps the old token names onto {Articulo:...} tokens, fills
            ''' the EAN tokens that have no prefix, runs the generic Articulo pass and then fills
            ''' family tokens using the article's FAMILIA. Any exception makes it return "" rather
            ''' than the partly filled template.
            ''' </summary>
            Public Function ReemplazarVariablesArticulo(formatoEti As String, codArticulo As String) As String

                Try
                    formatoEti = formatoEti.Replace("{CodArticulo}", codArticulo)
                    formatoEti = formatoEti.Replace("{CODARTIC}", codArticulo)

                    formatoEti = formatoEti.Replace("{NombreArticulo}", "{Articulo:Nombre}")
                    formatoEti = formatoEti.Replace("{ARTICULO}", "{Articulo:Nombre}")

                    ' Language tokens run from ARTICU_2 to ARTICU_9 and map to IDIOMA_2..9. Text
                    ' tokens run from ART_TEXTO_1 to ART_TEXTO_20.
                    For c As Integer = 2 To 9
                        formatoEti = formatoEti.Replace("{ARTICU_" & c & "}", "{Articulo:IDIOMA_" & c & "}")
                    Next
                    For c As Integer = 1 To 20
                        formatoEti = formatoEti.Replace("{ART_TEXTO_" & c & "}", "{Articulo:ETI_TEXTO_" & c & "}")
                    Next

                    Dim drArt As DataRow
                    Dim codFamilia As String

                    ' An empty code skips the lookup. The Articulo tokens are then blanked, and
                    ' the empty family code also blanks the Familia tokens.
                    If codArticulo = "" Then
                        drArt = Nothing
                    ElseIf codArticulo = Ultimo_CodArticuloDR Then
                        drArt = Ultimo_ArticuloDR
                    Else
                        Dim sql As String = "SELECT * FROM " & _core.dbE.SQL.ColocarPrefijoTabla("ARTICULOS") & " WHERE COD_ARTICULO=" & _core.dbE.SQL.PonComillas(codArticulo)
                        drArt = _core.dbE.DimeDataRow(sql)
                        Ultimo_CodArticuloDR = codArticulo
                        Ultimo_ArticuloDR = drArt
                    End If

                    If drArt Is Nothing Then
                        codFamilia = ""
                    Else
                        formatoEti = formatoEti.Replace("{EAN_PRE_IMPORTE}", drArt("ETI_EAN_PRE_IMPORTE").ToString)
                        formatoEti = formatoEti.Replace("{EAN_PRE_PESO}", drArt("ETI_EAN_PRE_PESO").ToString)

                        ' The EAN_PRE tokens have already been replaced at this point, so only the
                        ' {EAN}, {EAN12} and {EAN13} forms can still trigger this block.
                        If InStr(formatoEti, "{EAN") > 0 Then
                            Dim ean As String
                            ean = drArt("COD_EAN").ToString
                            Dim EAN12 As String = ean
                            If ean <> "" Then
                                If ean.Length > 12 Then EAN12 = EAN12.Substring(0, 12)
                            End If
                            formatoEti = formatoEti.Replace("{EAN12}", EAN12)
                            formatoEti = formatoEti.Replace("{EAN}", ean)

                            If ean.Length = 12 Then ean = ean & Datos.__CodigosBarras.__DigitoEan(ean, 0)
                            formatoEti = formatoEti.Replace("{EAN13}", ean)
                        End If

                        codFamilia = drArt("FAMILIA").ToString
                    End If

                    formatoEti = ReemplazarVariablesDataRow(formatoEti, "Articulo", drArt)

                    formatoEti = _ReemplazarVariablesFamilia(formatoEti, codFamilia)

                    Return formatoEti
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Maps the old family token names onto {Familia:...} tokens and fills them from the
            ''' family row. If no {Familia: token remains, it returns before any lookup.
            ''' </summary>
            Private Function _ReemplazarVariablesFamilia(formatoEti As String, familia As String) As String
                Try
                    formatoEti = formatoEti.Replace("{CodFamilia}", familia)
                    formatoEti = formatoEti.Replace("{Familia:Codigo}", familia)

                    formatoEti = formatoEti.Replace("{NombreFamilia}", "{Familia:Nombre}")
                    formatoEti = formatoEti.Replace("{FAMILIA}", "{Familia:Nombre}")
                    formatoEti = formatoEti.Replace("{FAM_ABREV}", "{Familia:ABREVIATURA}")
                    For c As Integer = 2 To 9
                        formatoEti = formatoEti.Replace("{FAMIL_" & c & "}", "{Familia:IDIOMA_" & c & "}")
                    Next

                    If InStr(formatoEti, "{Familia:") = 0 Then Return formatoEti

                    Dim dr As DataRow
                    ' Family rows come from Familias.Registro and are cached the same way as
                    ' article rows.
                    If familia = "" Then
                        dr = Nothing
                    ElseIf familia = Ultimo_CodFamiliaDR Then
                        dr = Ultimo_FamiliaDR
                    Else
                        dr = _core.Empresa.Familias.Registro(familia)
                        Ultimo_CodFamiliaDR = familia
                        Ultimo_FamiliaDR = dr
                    End If

                    formatoEti = ReemplazarVariablesDataRow(formatoEti, "Familia", dr)

                    Return formatoEti
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Reads the third party and the centre of an order from TB_PEDIDOS. The array indexes
            ''' follow the SELECT column order: 0 code, 1 name, 2 type, 3 centre code, 4 centre
            ''' name. When no row is found it returns "" and clears only RespNombre; the other
            ''' outputs keep their incoming values.
            ''' </summary>
            Public Function ___DimeCodTercero(CodPedido As String, Optional ByRef RespNombre As String = "", Optional ByRef RespTipoTercero As String = "",
                                            Optional ByRef RespCodCentro As String = "", Optional ByRef RespNombreCentro As String = "") As String
                Try
                    RespNombre = ""
                    Dim tabla As String = "TB_PEDIDOS"
                    Dim sql As String = "SELECT COD_TERCERO,NOMBRE_TERCERO,TIPO_TERCERO,COD_CENTRO,NOMBRE_CENTRO FROM " & tabla & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(CodPedido)
                    Dim v() As Object = _core.dbE.DimeValorCampos(sql)
                    If v Is Nothing Then Return ""
                    RespNombre = v(1).ToString
                    RespTipoTercero = v(2).ToString
                    RespCodCentro = v(3).ToString
                    RespNombreCentro = v(4).ToString
                    Return v(0).ToString
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' With an order code, the customer and centre come from the order and overwrite the
            ''' caller's values, and the AlbV tokens are filled. Without one, the caller's customer
            ''' and centre fill the Cliente and Centro tokens directly. Both paths then fill
            ''' article-per-customer tokens, the customer's own article code and name, and finally
            ''' the general article tokens.
            ''' </summary>
            Public Function ReemplazarVariablesExpedicion(formatoEti As String, codArticulo As String, codPedidoVenta As String, Optional ByRef respCodCliente As String = "", Optional ByRef respCodCentro As String = "") As String
                Try
                    Dim codCliente As String = respCodCliente
                    Dim codCentro As String = respCodCentro
                    Dim tipoTercero As String = ""

                    If codPedidoVenta <> "" Then
                        codCliente = ___DimeCodTercero(codPedidoVenta, , tipoTercero, codCentro)
                        respCodCliente = codCliente
                        respCodCentro = codCentro

                        formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesAlbV(formatoEti, codPedidoVenta)
                    Else
                        If codCliente <> "" Then
                            If InStr(formatoEti, "{Cliente:") > 0 Then
                                Dim sql As String = "SELECT * FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & codCliente.SQL_EntreComillas("'")
                                Dim dt As DataTable = _core.dbE.DataTable(sql, Nothing, "Table", False)
                                ' When no customer or centre row is found, these tokens are left
                                ' in the text rather than blanked.
                                If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                                Else
                                    Dim dr As DataRow = dt.Rows(0)
                                    formatoEti = ReemplazarVariablesDataRow(formatoEti, "Cliente", dr)
                                End If
                            End If
                            If codCentro <> "" Then
                                If InStr(formatoEti, "{Centro:") > 0 Then
                                    ' Centres are keyed by customer and centre together, so this
                                    ' step only runs when a customer code is also present.
                                    Dim sql As String = "SELECT * FROM " & _core.Empresa.TablaCentros & " WHERE COD_TERCERO=" & codCliente.SQL_EntreComillas("'") & " AND COD_CENTRO=" & codCentro.SQL_EntreComillas("'")
                                    Dim dt As DataTable = _core.dbE.DataTable(sql, Nothing, "Table", False)
                                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                                    Else
                                        Dim dr As DataRow = dt.Rows(0)
                                        formatoEti = ReemplazarVariablesDataRow(formatoEti, "Centro", dr)
                                    End If
                                End If
                            End If
                        End If
                    End If

                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesArtTercero(formatoEti, codArticulo, codCliente, codCentro)

                    ' DimeNombreArti returns the customer's code and name for the article through
                    ' its last two ByRef arguments. It is called only when one of these tokens is
                    ' present.
                    If InStr(formatoEti, "{CODARTCLIENTE}") > 0 Or InStr(formatoEti, "{NOMBREARTCLIENTE}") > 0 Then
                        Dim OUTCodArtTercero As String = "", OUTNombreArtTercero As String = ""
                        _core.Empresa.Articulos.DimeNombreArti(codArticulo, codCliente, codCentro, 0, "", "", "", 0, Date.MinValue, 0, "", "", OUTCodArtTercero, OUTNombreArtTercero)
                        formatoEti = formatoEti.Replace("{CODARTCLIENTE}", OUTCodArtTercero)
                        formatoEti = formatoEti.Replace("{NOMBREARTCLIENTE}", OUTNombreArtTercero)
                    End If

                    ' The general article pass runs last and also fills the Familia tokens through
                    ' the article's family.
                    formatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesArticulo(formatoEti, codArticulo)

                    Return formatoEti
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return formatoEti
                End Try
            End Function

            ''' <summary>
            ''' Fills supplier tokens from the third-party table and purchase delivery header tokens
            ''' by order code. Each query runs only when its prefix appears in the template. A
            ''' missing row blanks that prefix's tokens.
            ''' </summary>
            Public Function ReemplazarVariablesAlbC(FormatoEti As String, codPedidoCompra As String, codProveedor As String) As String
                Try
                    If InStr(FormatoEti, "{Proveedor:") > 0 Then
                        Dim sql As String = "SELECT * FROM " & _core.Empresa.TablaTerceros & " WHERE COD_TERCERO=" & _core.dbE.SQL.PonComillas(codProveedor)
                        Dim dt As DataTable = _core.dbE.DataTable(sql, Nothing, "Table", False)
                        Dim drProveedor As DataRow

                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                            drProveedor = Nothing
                        Else
                            drProveedor = dt.Rows(0)
                        End If

                        FormatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesDataRow(FormatoEti, "Proveedor", drProveedor)
                    End If

                    If InStr(FormatoEti, "{AlbC:") > 0 Then
                        Dim sql As String = "SELECT * FROM TB_ALBC_CAB WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(codPedidoCompra)
                        Dim dt As DataTable = _core.dbE.DataTable(sql, Nothing, "Table", False)
                        Dim drAlbC As DataRow

                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                            drAlbC = Nothing
                        Else
                            drAlbC = dt.Rows(0)
                        End If

                        FormatoEti = _core.Utilidades.Etiquetado.ReemplazarVariablesDataRow(FormatoEti, "AlbC", drAlbC)
                    End If


                    Return FormatoEti
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Fills tokens from the article-per-third-party and article-per-centre rows, matched
            ''' on the given codes. Each lookup runs only when its prefix is present, and a missing
            ''' row blanks those tokens.
            ''' </summary>
            Public Function ReemplazarVariablesArtTercero(formatoEti As String, codArticulo As String, codTercero As String, Optional codCentro As String = "") As String
                Try
                    If InStr(formatoEti, "{ArtTercero:") > 0 Then
                        Dim drArtTercero As DataRow
                        Dim where As String = "COD_TERCERO=" & _core.dbE.SQL.PonComillas(codTercero) & " AND COD_ARTICULO=" & _core.dbE.SQL.PonComillas(codArticulo)
                        drArtTercero = _core.Empresa.ArticulosTercero.DataRow_C(where)
                        If drArtTercero Is Nothing Then
                            formatoEti = ReemplazarVariablesDataRow(formatoEti, "ArtTercero", Nothing)
                        Else
                            formatoEti = ReemplazarVariablesDataRow(formatoEti, "ArtTercero", drArtTercero)
                        End If
                    End If

                    If InStr(formatoEti, "{ArtCentro:") > 0 Then
                        Dim drArtCentro As DataRow
                        Dim where As String = "COD_TERCERO=" & _core.dbE.SQL.PonComillas(codTercero) & " AND COD_CENTRO=" & _core.dbE.SQL.PonComillas(codCentro) & " AND COD_ARTICULO=" & _core.dbE.SQL.PonComillas(codArticulo)
                        drArtCentro = _core.Empresa.ArticulosCentro.DataRow_C(where)
                        If drArtCentro Is Nothing Then
                            formatoEti = ReemplazarVariablesDataRow(formatoEti, "ArtCentro", Nothing)
                        Else
                            formatoEti = ReemplazarVariablesDataRow(formatoEti, "ArtCentro", drArtCentro)
                        End If
                    End If

                    Return formatoEti
                Catch ex As Exception
                    Util.MostrarError(ex, "")
                    Return formatoEti
                End Try
            End Function

        End Class


    End Class
End Class
