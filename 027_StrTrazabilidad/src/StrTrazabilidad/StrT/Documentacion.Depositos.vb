' Creates deposit header rows in TB_DEPO_CAB, rebuilds a deposit's lines from the element rows
' linked to it, and books one element's entry into a deposit line. GrabarCabDeposito builds a code
' of company~delegation~year~series~number. It takes the number from a counter, or from the
' highest existing code, and inserts one row assembled column by column. RecalcularLineasDoc
' deletes every TB_DEPO_LIN row of the deposit, then replays each linked TB_DEPO_ELEM row through
' DaEntradaElemDepo or DaSalidaElemDepo, depending on whether the deposit is an entry. Failures
' are shown to the user through MsgBox or Util.MostrarError and are not rethrown, so callers only
' see an empty or False result.
Imports SL
Imports SW
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Public Class Depo

        ''' <summary>
        ''' Returns the new deposit code on success. It returns "" when the third party is missing,
        ''' when the INSERT fails or when an exception occurs. None of the ByRef arguments is
        ''' reassigned here.
        ''' </summary>
        Public Shared Function GrabarCabDeposito(ByRef TipoDoc As String, ByRef TipoTerc As String, ByRef Tercero As String, ByRef Centro As String, ByRef Serie As String,
                              ByRef Fecha As Date, ByRef RefTercero As String, ByRef Transport As String,
                              ByRef Conductor As String, ByRef NIFConductor As String, ByRef Matricula As String, ByRef TempRecep As String, ByRef TempConserva As String, ByRef EnvRecep As String,
                              ByRef EnvConserva As String, ByRef Ubicacion As String, ByRef Observacion As String, ByRef DUA As String, ByRef CodPaisExp As String,
                              ByRef PaisExp As String, ByRef CiudadExp As String, ByRef CodPaisOri As String, ByRef PaisOri As String, ByRef CiudadOri As String, ByRef CodPaisDes As String, ByRef PaisDes As String, ByRef CiudadDes As String,
                              ByRef TipoDepo As String, ByRef TipoMov As String, ByRef Documentacion As String, ByRef CodCondic As String, ByRef Condiciones As String, Optional ByRef BultosDua As Double = 0, Optional ByRef BrutoDua As Double = 0,
                              Optional ByRef NetoDua As Double = 0, Optional ByRef ValorDuaDiv As Double = 0, Optional ByRef DivisaDua As String = "EUR", Optional ByRef CambioDua As Double = 0,
                              Optional ByRef ValorSeguroDiv As Double = 0, Optional ByRef DivisaSeguro As String = "", Optional ByRef CambioSeguro As Double = 0, Optional ByRef ValorFleteDiv As Double = 0, Optional ByRef DivisaFlete As String = "EUR", Optional ByRef CambioFlete As Double = 0, Optional ByRef TipoExpedi As String = "", Optional ByRef Expedidor As String = "", Optional ByRef CentroExpedi As String = "",
                               Optional ByRef TipoDestinat As String = "", Optional ByRef Destinatario As String = "", Optional ByRef CentroDestinat As String = "", Optional ByRef TipoDocAduana As String = "") As String
            Try
                ' Either code being empty aborts before a number is requested or any row is
                ' written.
                If TipoTerc = "" Or Tercero = "" Then
                    MsgBox("Datos del tercero incorrectos")
                    Return ""
                End If

                Dim Numero As Integer
                Dim sCampos As String


                ' The prefix uses the year of ST.Core.Fecha, not of the Fecha argument. For
                ' company "01", delegation "02" and series "A", it is "01~02~<year>~A~", to which
                ' the padded number is appended below.
                Dim Codigo As String = ST.Core.Sistema.Empresa.Codigo & "~" _
                    & ST.Core.Sistema.Empresa.Delegacion & "~" _
                    & Format(ST.Core.Fecha, "yyyy") & "~" _
                    & Serie & "~"

                ' The counter key is "D" followed by the document type, so TipoDoc "E" asks for
                ' counter "DE" for this series, company, delegation and year. A zero result
                ' selects the table-based fallback.
                Numero = ST.Core.Empresa.Contadores.DimeNumero("D" & TipoDoc, Serie, ST.Core.Sistema.Empresa.Codigo, ST.Core.Sistema.Empresa.Delegacion, Format(ST.Core.Fecha, "yyyy"))

                If Numero = 0 Then
                    Dim ValorTmp() As Object
                    ' The fallback orders every code with the same prefix by NUMERO descending and
                    ' adds one to the first row returned. If the highest is 41, the new number is
                    ' 42; if no row matches, numbering starts at 1.
                    ValorTmp = Sesion.Db.DimeValorCampos("SELECT NUMERO FROM TB_DEPO_CAB WHERE COD_DEPO LIKE " & Sesion.Db.SQL.PonComillas(Codigo & "%") & " ORDER BY NUMERO DESC")
                    If Not ValorTmp Is Nothing Then
                        Numero = Sesion.Db.A_Integer(ValorTmp(0)) + 1
                    Else
                        Numero = 1
                    End If
                End If

                ' "00000" pads to five digits, so 42 becomes "...~A~00042". Numbers above 99999
                ' simply produce longer codes.
                Codigo = Codigo & Format(Numero, "00000")

                ' The statement starts with empty column and value lists, and each
                ' ColocarCampoINSERT call adds one pair. Text values go in with True, while
                ' numbers and dates, already formatted, go in with False.
                sCampos = "INSERT INTO TB_DEPO_CAB () VALUES ()"

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "COD_DEPO", Codigo, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "EMPRESA", ST.Core.Sistema.Empresa.Codigo, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DELEGACION", ST.Core.Sistema.Empresa.Delegacion, True)

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "EJERCICIO", Format(ST.Core.Fecha, "yyyy"), True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "SERIE", Serie, True)
                ' NUMERO is stored unpadded, for example 42, while COD_DEPO carries the padded
                ' "00042".
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "NUMERO", Format(Numero, ""), False)
                ' FECHA comes from the argument while EJERCICIO came from ST.Core.Fecha, so the
                ' two can belong to different years.
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "FECHA", Sesion.Db.SQL.A_Fecha(Fecha), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TIPO_DOC", TipoDoc, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TIPO_TERCERO", TipoTerc, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "COD_TERCERO", Tercero, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "COD_CENTRO", Centro, True)


                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "REF_TERCERO", RefTercero, True)

                ' Only TipoDoc "E" starts in state "A". Every other type is written as "F".
                If TipoDoc = "E" Then
                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "ESTADO", "A", True)
                Else
                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "ESTADO", "F", True)
                End If

                ' DIVISA is the company currency, independent of the DUA, insurance and freight
                ' currencies below.
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DIVISA", ST.Core.Empresa.Moneda, True)

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TRANSPORTISTA", Transport, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CONDUCTOR", Conductor, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "NIF_CONDUCTOR", NIFConductor, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "MATRICULA", Matricula, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TEMP_RECEPCION", TempRecep, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TEMP_CONSERVACION", TempConserva, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "ENVASE_RECEPCION", EnvRecep, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "ENVASE_CONSERVACION", EnvConserva, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "UBICACION", Ubicacion, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "OBSERVACION", Observacion, True)


                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "USUARIO", ST.Usuario, True)
                ' FECHA_CREA records the moment of insertion, while FECHA is the document date.
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "FECHA_CREA", Sesion.Db.SQL.A_Fecha(Now, True), False)


                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DUA", DUA, True)

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "COD_PAIS_EXP", CodPaisExp, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "PAIS_EXP", PaisExp, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CIUDAD_EXP", CiudadExp, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "COD_PAIS_ORI", CodPaisOri, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "PAIS_ORI", PaisOri, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CIUDAD_ORI", CiudadOri, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "COD_PAIS_DES", CodPaisDes, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "PAIS_DES", PaisDes, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CIUDAD_DES", CiudadDes, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TIPO_DEPO", TipoDepo, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TIPO_MOV", TipoMov, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DOCUMENTACION", Documentacion, True)


                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "COD_CONDICIONES", CodCondic, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CONDICIONES", Condiciones, True)



                ' Each EUR value is the foreign amount times its exchange rate: ValorDuaDiv 1000
                ' with CambioDua 1.1 stores VALOR_DUA_EUR 1100. A rate left at its default 0
                ' stores 0 EUR even when the foreign amount is not zero.
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "BULTOS_DUA", Sesion.Db.SQL.A_Numero(BultosDua), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "BRUTO_DUA", Sesion.Db.SQL.A_Numero(BrutoDua), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "NETO_DUA", Sesion.Db.SQL.A_Numero(NetoDua), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_DUA_DIV", Sesion.Db.SQL.A_Numero(ValorDuaDiv), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DIVISA_DUA", DivisaDua, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CAMBIO_DUA_EUR", Sesion.Db.SQL.A_Numero(CambioDua), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_DUA_EUR", Sesion.Db.SQL.A_Numero(ValorDuaDiv * CambioDua), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_SEGURO_DIV", Sesion.Db.SQL.A_Numero(ValorSeguroDiv), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DIVISA_SEGURO", DivisaSeguro, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CAMBIO_SEGURO_EUR", Sesion.Db.SQL.A_Numero(CambioSeguro), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_SEGURO_EUR", Sesion.Db.SQL.A_Numero(ValorSeguroDiv * CambioSeguro), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_FLETE_DIV", Sesion.Db.SQL.A_Numero(ValorFleteDiv), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DIVISA_FLETE", DivisaFlete, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CAMBIO_FLETE_EUR", Sesion.Db.SQL.A_Numero(CambioFlete), False)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_FLETE_EUR", Sesion.Db.SQL.A_Numero(ValorFleteDiv * CambioFlete), False)

                ' Per-kilo values are only divided out when NetoDua is not zero; otherwise both
                ' are stored as 0. Example: DUA 1100 EUR, insurance 50 EUR, freight 150 EUR and
                ' NetoDua 500 give VALOR_KG_DUA_EUR 2.2 and VALOR_KG_EUR (1100+50+150)/500 = 2.6.
                If NetoDua <> 0 Then


                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_KG_DUA_EUR", Sesion.Db.SQL.A_Numero((ValorDuaDiv * CambioDua) / NetoDua), False)
                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_KG_EUR", Sesion.Db.SQL.A_Numero(((ValorDuaDiv * CambioDua) + (ValorSeguroDiv * CambioSeguro) + (ValorFleteDiv * CambioFlete)) / NetoDua), False)
                Else
                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_KG_DUA_EUR", "0", False)
                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "VALOR_KG_EUR", "0", False)
                End If

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TIPO_EXPEDIDOR", TipoExpedi, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "EXPEDIDOR", Expedidor, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CENTRO_EXPEDIDOR", CentroExpedi, True)

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TIPO_DESTINAT", TipoDestinat, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "DESTINATARIO", Destinatario, True)
                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "CENTRO_DESTINAT", CentroDestinat, True)

                ' Sender and recipient names are looked up only when their codes are given;
                ' otherwise those columns are left out of the INSERT. The client name is always
                ' looked up, because Tercero was checked to be non-empty.
                If Expedidor <> "" Then
                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "NOMBRE_EXPEDIDOR", ST.Core.Empresa.Terceros.DimeNombre(Expedidor), True)
                End If
                If Destinatario <> "" Then
                    sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "NOMBRE_DESTINAT", ST.Core.Empresa.Terceros.DimeNombre(Destinatario), True)
                End If

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "NOMBRE_CLIENTE", ST.Core.Empresa.Terceros.DimeNombre(Tercero), True)

                sCampos = Sesion.Db.SQL.ColocarCampoINSERT(sCampos, "TIPO_DOC_ADUANA", TipoDocAduana, True)

                ' On failure the message is shown and execution falls through to the final Return
                ' "".
                If Sesion.Db.EjecutarSql(sCampos) Then
                    Return Codigo
                Else
                    MsgBox("No se ha podido grabar la cabecera. Compruebe los datos")
                End If

            Catch ex As Exception
                Util.MostrarError(ex)

            End Try

            Return ""
        End Function


        ''' <summary>
        ''' Rebuilds every line of a deposit from its elements. It returns True once the loop ends;
        ''' on an exception it returns Nothing, which as a Boolean is False.
        ''' </summary>
        Public Shared Function RecalcularLineasDoc(CodDepo As String) As Boolean
            Try

                ' Anything EsEntrada does not report as an entry is handled as an exit.
                Dim EsEntrada As Boolean = StrT.Doc.Depo.EsEntrada(CodDepo)
                Dim EsSalida As Boolean = Not EsEntrada

                ' Lines are deleted first so they are rebuilt from scratch. The delete result is
                ' not checked, and if an element fails later the deposit keeps only the lines
                ' rebuilt so far.
                Dim sql As String = "DELETE FROM TB_DEPO_LIN WHERE COD_DEPO=" & Sesion.Db.SQL.PonComillas(CodDepo)
                Sesion.Db.EjecutarSql(sql)

                If EsSalida Then
                    ' Exit deposits find their elements through COD_DEPO_S with FECHA_SALIDA,
                    ' entry deposits through COD_DEPO_E with FECHA_ENTRADA, so column 1 is always
                    ' the date that matches the direction.
                    sql = "SELECT ID,FECHA_SALIDA FROM TB_DEPO_ELEM WHERE COD_DEPO_S=" & Sesion.Db.SQL.PonComillas(CodDepo)
                Else
                    sql = "SELECT ID,FECHA_ENTRADA FROM TB_DEPO_ELEM WHERE COD_DEPO_E=" & Sesion.Db.SQL.PonComillas(CodDepo)
                End If


                Dim tabla As System.Data.DataTable = Sesion.Db.DataTable(sql)
                If tabla IsNot Nothing AndAlso tabla.Rows.Count > 0 Then

                    For Each fila As DataRow In tabla.Rows
                        Dim Id As String = fila(0).ToString

                        ' The date column is converted implicitly. A null value throws, which ends
                        ' the loop in the Catch and leaves the remaining elements unprocessed.
                        Dim Fecha As Date = fila(1)

                        If EsSalida Then
                            ' These locals are passed to DaSalidaElemDepo but not used again by
                            ' this loop.
                            Dim CodCentro As String = "", Tercero As String = ""
                            Dim Bruto As Double = 0, Bultos As Double = 0, Kgs As Double = 0, Tara As Double = 0
                            Dim Ubicacion As String = "", Envase As String = "", ImageBase64 As String = ""
                            StrT.Doc.Depo.DaSalidaElemDepo(Id, CodDepo, Fecha, CodCentro, Tercero, Bruto, Bultos, Kgs, Tara, Ubicacion, Envase, ImageBase64)
                        Else
                            ' The entry path passes only the element Id and deposit code;
                            ' DaEntradaElemDepo re-reads everything else from the element.
                            StrT.Doc.Depo.DaEntradaElemDepo(Id, CodDepo)
                        End If

                    Next

                End If


                Return True

            Catch ex As Exception
                Util.MostrarError(ex)

            End Try

            Return Nothing
        End Function


        ''' <summary>
        ''' Reads one element, resolves its article, creates or updates the matching deposit line,
        ''' and writes the line number and deposit code back onto the element. It returns True only
        ''' when a line number greater than zero comes back, and False when the element is not
        ''' found, without any message.
        ''' </summary>
        Public Shared Function DaEntradaElemDepo(ByRef Id As String, ByRef CodDepoE As String) As Boolean
            Try

                ' The field list order fixes the indexes used below, from 0 for COD_ARTICULO to 7
                ' for DUA.
                Dim ValorTmp() As Object = StrT.Doc.Depo.DimeValorCamposElem(Id, "COD_ARTICULO,CODIGO_ADUANA,BRUTO,TARA,N_BULTOS,UBICACION,ENVASE,DUA")

                If ValorTmp IsNot Nothing Then

                    Dim CodArticulo As String = "", Articulo As String = ""
                    Dim UltArticulo As String = ValorTmp(0).ToString
                    Dim CodigoAduana As String = ValorTmp(1).ToString
                    Dim Bruto = Extensiones.A_Double_O(ValorTmp(2))
                    Dim Tara = Extensiones.A_Double_O(ValorTmp(3))
                    Dim Bultos = Extensiones.A_Double_O(ValorTmp(4))
                    Dim Ubicacion As String = ValorTmp(5).ToString
                    Dim Envase As String = ValorTmp(6).ToString
                    Dim Dua As String = ValorTmp(7).ToString

                    ' A customs code takes precedence over the article stored on the element. The
                    ' article comes from the first ARTICULOS row returned for that code.
                    If CodigoAduana <> "" Then
                        Dim Sql As String = "SELECT COD_ARTICULO,NOMBRE FROM ARTICULOS WHERE CODIGO_ADUANA=" & Sesion.Db.SQL.PonComillas(CodigoAduana)
                        Dim ValorTmp2() As Object = Sesion.Db.DimeValorCampos(Sql)
                        If Not ValorTmp2 Is Nothing Then
                            CodArticulo = ValorTmp2(0).ToString
                            Articulo = ValorTmp2(1).ToString
                        End If
                    End If

                    ' If the customs lookup found nothing, or returned an empty code or name, the
                    ' element's own COD_ARTICULO is used and its name is looked up.
                    If Articulo = "" Or CodArticulo = "" Then
                        CodArticulo = UltArticulo
                        Articulo = ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                    End If


                    ' The element goes in as quantity 1, with Bruto − Tara passed before Bruto:
                    ' for example, Bruto 120 and Tara 20 give 100.
                    Dim Linea As Integer = ActualizaLineaDepo(CodDepoE, CodArticulo, Articulo, 1, Bruto - Tara, Bruto, Bultos, Ubicacion, Envase, Dua, CodigoAduana)
                    If Linea > 0 Then
                        ' The outcome of this UPDATE does not change the result: the message and
                        ' True follow either way.
                        If Sesion.Db.EjecutarSql("UPDATE TB_DEPO_ELEM SET LINEA_E=" & Linea.ToString & ",COD_DEPO_E=" & Sesion.Db.SQL.PonComillas(CodDepoE) & " WHERE ID=" & Sesion.Db.SQL.PonComillas(Id)) Then
                        End If
                        Util.DarMensaje("LINEA ACTUALIZADA")
                        Return True
                    Else
                        ' A line number of zero or less shows this message and ends with False.
                        MsgBox("NO PUDE ACTUALIZAR LA LINEA")
                    End If
                End If


            Catch ex As Exception
                Util.MostrarError(ex)

            End Try

            Return False
        End Function

    End Class
End Class
End Namespace
