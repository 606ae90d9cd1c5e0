' Weighings ("pesadas") are recorded as TB_DEPO_ELEM rows and rolled up into deposit-note lines in
' TB_DEPO_LIN, and deleting one takes its weights back off the line. GrabarElemDeposito opens a
' transaction, inserts the element and, when asked, calls ActualizaLineaDepo. That call either
' adds to a matching line through IncrementaLineaDepo or creates one through GrabarLineaDeposito,
' and the chosen line number is written back to LINEA_E before the commit. BorrarElemDeposito runs
' the same steps in reverse inside its own transaction. The shared EdiId counter feeds the
' generated element IDs, and Edi holds date parsing and removal of an order's DESADV pallet
' references.
Option Strict Off
Imports SW.Util

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc
        Partial Public Class Depo
            ''' <summary>
            ''' Shared across every call in the process and starting at 0, so each generated ID gets
            ''' a higher counter than the last, even across different notes.
            ''' </summary>
            Shared EdiId As Integer
            ''' <summary>
            ''' Returns the note line number that now holds the quantities, or 0 when creation, the
            ''' increment or anything else fails, because the function then ends without a Return. A
            ''' line matches on deposit, article and DUA together, so the same article under two
            ''' DUAs gives two lines.
            ''' </summary>
            Public Shared Function ActualizaLineaDepo(ByVal CodDepo As String, ByVal CodArticulo As String, ByVal Concepto As String, ByVal Uds As Double, ByVal PesoNeto As Double,
                                                          ByVal PesoBruto As Double, ByVal Bultos As Double, ByVal Ubicacion As String, ByVal Envase As String, ByVal DUA As String, Optional ByVal CodigoAduana As String = "") As Integer

                'Si existe la linea en el Albaran le sumamos la cantidad a la existente
                'Si no la creamos
                Try
                    Dim where As String = "COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo) & " AND COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                    ' An empty DUA matches only lines with a NULL DUA. GrabarLineaDeposito leaves
                    ' the DUA column out of its INSERT in that case, so lines created here are
                    ' found again by this filter.
                    If DUA = "" Then
                        where &= " AND DUA IS NULL"
                    Else
                        where &= " AND DUA=" & _Sesion.Db.SQL.PonComillas(DUA)
                    End If
                    Dim Sql As String = "SELECT NUM_LINEA,PRECIO,TIPO_PRECIO,UDS,KGS,NUM_BULTOS,DIVISA,BRUTO_LIN "
                    Sql &= " FROM TB_DEPO_LIN"
                    Sql &= " WHERE " & where
                    Dim obj() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    ' No matching row means a new line. It is created with no description, price
                    ' 0, price type 0 and no observation, so its computed values come out as 0.
                    If obj Is Nothing Then 'CREAMOS LA LINEA
                        Dim Descripcion As String = ""
                        Dim PrecioValor As Double = 0
                        Dim TipoPrecio As Short = 0
                        Dim Observacion As String = ""
                        Dim r As Integer = GrabarLineaDeposito(CodDepo, Uds, PesoNeto, PesoBruto, CodArticulo, Concepto, Descripcion,
                                                        Envase, Bultos, PrecioValor, TipoPrecio, Ubicacion, Observacion, DUA, CodigoAduana)
                        If r > 0 Then Return r
                        ' The message is shown and 0 is returned, and the caller treats 0 as a
                        ' failure.
                        MsgBox("ERROR AL GRABAR LA LINEA EN EL ALBARAN " & CodDepo)
                        Exit Function
                    End If
                    ' Only the line number is used from the selected columns. The other fields are
                    ' left to IncrementaLineaDepo, which adds the signed amounts to that line.
                    Dim reg As Integer = _Sesion.Db.A_Integer(obj(0))
                    'Existe la Linea. Actualizamos
                    If IncrementaLineaDepo(CodDepo, reg, Uds, PesoNeto, PesoBruto, Bultos) Then Return reg
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
            End Function
            ''' <summary>
            ''' The ByRef parameters are only read here. The result is the new line number, or 0
            ''' when the INSERT fails or throws.
            ''' </summary>
            Private Shared Function GrabarLineaDeposito(ByRef CodDepo As String, ByRef Uds As Double, ByRef PesoNeto As Double,
                                                  ByRef PesoBruto As Double, ByRef CodArticulo As String, ByRef Concepto As String,
                                                  ByRef Descripcion As String, ByRef Envase As String, ByRef Bultos As Double,
                                                  ByRef PrecioValor As Double, ByRef TipoPrecio As Short, ByRef Ubicacion As String,
                                                  ByRef Observacion As String, ByRef DUA As String, Optional ByRef CodigoAduana As String = "") As Integer

                'Devuelve el numero de la linea grabada en el albaran o 0 si hubiera error
                Try
                    Dim Sql As String = "SELECT NUM_LINEA FROM TB_DEPO_LIN WHERE COD_DEPO=" & _Sesion.Db.SQL.PonComillas(CodDepo) & " ORDER BY NUM_LINEA DESC"
                    Dim obj() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    Dim NumLinea As Integer
                    If obj Is Nothing Then
                        NumLinea = 1
                    Else
                        NumLinea = _Sesion.Db.A_Integer(obj(0)) + 1
                    End If
                    ' Starts from an empty column and value list. Each ColocarCampoINSERT call
                    ' adds one column, and the Boolean says whether the value is quoted as text
                    ' (True) or written as a number or literal (False).
                    Sql = "INSERT INTO TB_DEPO_LIN () VALUES ()"
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_DEPO", CodDepo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUM_LINEA", Format(NumLinea), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UDS", _Sesion.Db.SQL.A_Numero(Uds), False)
                    ' Weights are rounded to the configured weight format before being written as
                    ' numbers.
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "KGS", _Sesion.Db.SQL.A_Numero(Format(PesoNeto, _ST.Core.FormatoPeso)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "BRUTO_LIN", _Sesion.Db.SQL.A_Numero(Format(PesoBruto, _ST.Core.FormatoPeso)), False)
                    ' Tare is derived rather than passed in, so gross 120 and net 100 store a tare
                    ' of 20.
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TARA_LIN", _Sesion.Db.SQL.A_Numero(Format(PesoBruto - PesoNeto, _ST.Core.FormatoPeso)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArticulo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CONCEPTO", Concepto, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DESCRIPCION", Descripcion, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ENVASE", Envase, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUM_BULTOS", _Sesion.Db.SQL.A_Numero(Format(Bultos)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "PRECIO", _Sesion.Db.SQL.A_Numero(Format(PrecioValor)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TIPO_PRECIO", Format(TipoPrecio), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DIVISA", _ST.Core.Empresa.Moneda, True)
                    Dim ValorDiv, ValorPTS, ValorEur As Double
                    ' Price type 1 prices per unit, so 10 units at 2 give 20. Any other type
                    ' multiplies the net weight, so 100 kg at 2 give 200.
                    If TipoPrecio = 1 Then
                        ValorDiv = Uds * PrecioValor
                    Else
                        ValorDiv = PesoNeto * PrecioValor
                    End If
                    ' Rounds the value to the company's currency format before it is converted and
                    ' stored.
                    ValorDiv = Format(ValorDiv, _ST.Core.Empresa.FormatoMoneda)
                    ' The value is converted from the company currency with the same currency code
                    ' that was stored in DIVISA, and the result goes into VALOR_PTS.
                    ValorPTS = _ST.Core.Sistema.Monedas.DimeValorPTS(_ST.Core.Empresa.Moneda, ValorDiv, ValorEur)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "VALOR_DIV", _Sesion.Db.SQL.A_Numero(ValorDiv), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "VALOR_PTS", _Sesion.Db.SQL.A_Numero(ValorPTS), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "VALOR_EUR", _Sesion.Db.SQL.A_Numero(ValorEur), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UBICACION", Ubicacion, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ESTADO", "A", True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OBSERVACION", Observacion, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "USUARIO", _ST.Usuario, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA_CREA", _Sesion.Db.SQL.A_Fecha(Now, True), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CODIGO_ADUANA", CodigoAduana, True)
                    ' Leaving DUA out for an empty value is what lets ActualizaLineaDepo find the
                    ' line again with its DUA IS NULL filter.
                    If DUA <> "" Then
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DUA", DUA, True)

                    End If
                    ' The line number is returned only when the INSERT succeeds. Otherwise the
                    ' function falls through to 0.
                    If _Sesion.Db.EjecutarSql(Sql, False) Then Return NumLinea
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
            End Function
            ''' <summary>
            ''' Campos is put into the SELECT as it stands, so callers index the returned array in
            ''' the order they list the columns. Nothing is returned when no element has that ID.
            ''' </summary>
            Public Shared Function DimeValorCamposElem(ByVal IdDepo As String, ByVal Campos As String) As Object()
                Dim Sql As String = "SELECT " & Campos
                Sql &= " FROM TB_DEPO_ELEM"
                Sql &= " WHERE ID=" & _Sesion.Db.SQL.PonComillas(IdDepo)
                Return _Sesion.Db.DimeValorCampos(Sql)
            End Function
            Public Shared Function BorrarElemDeposito(ByVal IdDepo As String) As Boolean
                ' The indices below rely on this column order: entry note, exit note, entry line,
                ' tare, gross and packages.
                Dim obj() As Object = DimeValorCamposElem(IdDepo, "COD_DEPO_E,COD_DEPO_S,LINEA_E,TARA,BRUTO,N_BULTOS")
                If obj Is Nothing Then Return False
                Dim CodDepo As String = obj(0).ToString
                Dim CodDepo_S As String = obj(1).ToString
                ' A weighing that already has an exit note cannot be deleted. The function returns
                ' False before any transaction is opened.
                If CodDepo_S <> "" Then
                    MsgBox("No puedo borrar una pesada que ya ha salido")
                    Exit Function
                End If
                Dim Linea As Integer = _Sesion.Db.A_Integer(obj(2))
                Dim Tara As Double = _Sesion.Db.A_Double(obj(3))
                Dim Bruto As Double = _Sesion.Db.A_Double(obj(4))
                Dim Neto As Double = Bruto - Tara
                Dim Bultos As Double = _Sesion.Db.A_Double(obj(5))

                ' Subtracts this weighing's contribution from its deposit-note line before
                ' anything is deleted. For example, Bruto 120 and Tara 20 take 1 unit, 100 net,
                ' 120 gross and the packages off the line. A weighing on no line (0) takes nothing.
                _Sesion.Db.Transaccion("B")
                If Linea = 0 OrElse IncrementaLineaDepo(CodDepo, Linea, -1, -Neto, -Bruto, -Bultos) Then
                    ' The processes are removed after the line has been reduced and before the
                    ' element row is deleted, all inside the same transaction, so a failure at any
                    ' step rolls the line change back too.
                    _Sesion.Depositos.DepProcesos.BorrarProcesos(IdDepo)

                    Dim Sql As String = "DELETE FROM TB_DEPO_ELEM WHERE ID=" & _Sesion.Db.SQL.PonComillas(IdDepo)
                    ' A successful delete returns whatever the commit call reports. Every failure
                    ' path rolls back and returns False by default.
                    If _Sesion.Db.EjecutarSql(Sql, False) Then
                        Return _Sesion.Db.Transaccion("C")
                    Else
                        _Sesion.Db.Transaccion("R")
                    End If
                Else
                    _Sesion.Db.Transaccion("R")
                End If
            End Function
            ''' <summary>
            ''' Returns the element ID, or an empty string when the insert, the note update or the
            ''' final write fails. Bruto_S and Tara_S are stored as given and play no part in the
            ''' note line.
            ''' </summary>
            Public Shared Function GrabarElemDeposito(ByVal CodDepo As String, ByVal Fecha As DateTime, ByVal CodArticulo As String, ByVal Concepto As String,
                                                        ByVal Tara As Double, ByVal Bruto As Double, ByVal Bultos As Double, ByVal Ubicacion As String,
                                                        Optional ByVal Envase As String = "", Optional ByVal Observacion As String = "", Optional ByVal CodAlmacen As String = "",
                                                      Optional ByVal ModificarAlbaran As Boolean = False, Optional ByVal DUA As String = "", Optional ByVal Posicion As String = "", Optional ByVal Lote As Long = 0,
                                                      Optional ByVal Lote2 As String = "", Optional ByVal KgPorBulto As Double = 0, Optional ByVal Familia As String = "", Optional CodigoAduana As String = "",
                                                        Optional ByVal TaraPalet As Double = 0, Optional ByVal NumPalet As Integer = 0, Optional IdForzado As String = "", Optional ByVal Bruto_S As Double = 0, Optional ByVal Tara_S As Double = 0) As String
                'Calculo el nuevo ID
                Try
                    ' Everything below, including the note line created or increased through
                    ' ActualizaLineaDepo, belongs to this one transaction.
                    _Sesion.Db.Transaccion("B")
                    ' The date-based number is padded to four digits and sits between the station
                    ' code and the counter in every generated ID.
                    Dim NumLin2 As String = Format(Datos.DimeNumeroFecha(Now), "0000")
                    Dim NewID As String = IdForzado
                    ' A forced ID is used as given, with no uniqueness check.
                    If NewID = "" Then
                        Do
                            EdiId += 1
                            ' The ID is built from the station code, the digit 2, the four date
                            ' digits and the counter padded to four digits. With station 01, date
                            ' part 0123 and counter 5, this gives 01201230005 before the check
                            ' digit.
                            NewID = _ST.Core.Puesto & "2" & NumLin2 & Format(EdiId, "0000")
                            ' An EAN check digit is appended. The loop then bumps the counter
                            ' until no existing element has the ID, so collisions with earlier
                            ' runs are skipped.
                            NewID = NewID & SL.Datos.__CodigosBarras.__DigitoEan(NewID, 0)
                            Dim Sql2 As String = "SELECT ID FROM TB_DEPO_ELEM WHERE ID=" & _Sesion.Db.SQL.PonComillas(NewID)
                            Dim obj2() As Object = _Sesion.Db.DimeValorCampos(Sql2)
                            If obj2 Is Nothing Then Exit Do
                        Loop
                    End If

                    ' Placeholder line number. Before the commit it is replaced by the note line
                    ' returned from ActualizaLineaDepo; without ModificarAlbaran it stays 0, no line.
                    Dim NumLineaElem As Integer = 0
                    ' Weights are rounded to the weight format as in GrabarLineaDeposito, and DUA
                    ' is written only when it is not empty.
                    Dim Sql As String = "INSERT INTO TB_DEPO_ELEM () VALUES ()"
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ID", NewID, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA_ENTRADA", _Sesion.Db.SQL.A_Fecha(Fecha, False), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_DEPO_E", CodDepo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "LINEA_E", Format(NumLineaElem), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ARTICULO", CodArticulo, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TARA", _Sesion.Db.SQL.A_Numero(Format(Tara, _ST.Core.FormatoPeso)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "BRUTO", _Sesion.Db.SQL.A_Numero(Format(Bruto, _ST.Core.FormatoPeso)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "N_BULTOS", _Sesion.Db.SQL.A_Numero(Bultos), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "UBICACION", Ubicacion, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "POSICION", Posicion, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "LOTE", Format(Lote), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "LOTE2", Lote2, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "COD_ALMACEN", CodAlmacen, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ENVASE", Envase, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OBSERVACION", Observacion, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "USUARIO", _ST.Usuario, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FECHA_CREA", _Sesion.Db.SQL.A_Fecha(Now, True), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "KG_POR_BULTO", _Sesion.Db.SQL.A_Numero(KgPorBulto), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "FAMILIA", Familia, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CODIGO_ADUANA", CodigoAduana, True)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TARA_PALET", _Sesion.Db.SQL.A_Numero(Format(TaraPalet, _ST.Core.FormatoPeso)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "NUM_PALET", _Sesion.Db.SQL.A_Numero(NumPalet), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "TARA_S", _Sesion.Db.SQL.A_Numero(Format(Tara_S, _ST.Core.FormatoPeso)), False)
                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "BRUTO_S", _Sesion.Db.SQL.A_Numero(Format(Bruto_S, _ST.Core.FormatoPeso)), False)
                    If DUA <> "" Then
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "DUA", DUA, True)
                    End If
                    If _Sesion.Db.EjecutarSql(Sql, False) Then
                        If ModificarAlbaran Then
                            Dim CodigoArticuloNet As String = ""
                            Dim ConceptoNet As String = ""
                            ' With a customs code, the article and its name come from ARTICULOS
                            ' instead of the arguments. If no article has that code, both stay
                            ' empty and the empty values are passed on.
                            If CodigoAduana = "" Then
                                CodigoArticuloNet = CodArticulo
                                ConceptoNet = Concepto
                            Else
                                Dim sql3 As String = "SELECT COD_ARTICULO,NOMBRE FROM ARTICULOS WHERE CODIGO_ADUANA=" & _Sesion.Db.SQL.PonComillas(CodigoAduana)
                                Dim obj3() As Object = _Sesion.Db.DimeValorCampos(sql3)
                                If obj3 Is Nothing Then
                                    'NO EXISTE EL CODIGO DE ADUANA
                                Else
                                    CodigoArticuloNet = obj3(0).ToString
                                    ConceptoNet = obj3(1).ToString
                                End If
                            End If
                            ' Each weighing counts as one unit, with net weight equal to gross
                            ' minus tare: gross 520 and tare 20 add 1 unit, 500 net and 520 gross.
                            ' A result of 0 or less undoes the whole weighing.
                            NumLineaElem = ActualizaLineaDepo(CodDepo, CodigoArticuloNet, ConceptoNet, 1.0R, Bruto - Tara, Bruto, Bultos, Ubicacion, Envase, DUA, CodigoAduana)
                            If NumLineaElem > 0 Then
                                'Todo correcto
                            Else
                                MsgBox("ERROR AL ACTUALIZAR ALBARAN. DEBE REPETIR LA PESADA")
                                _Sesion.Db.Transaccion("R")
                                Return ""
                            End If
                        End If
                        ' This update runs before the commit, inside the transaction.
                        If _Sesion.Db.EjecutarSql("UPDATE TB_DEPO_ELEM SET LINEA_E=" & Format(NumLineaElem) & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(NewID), False) Then
                            ' The ID is returned only when the commit succeeds.
                            If _Sesion.Db.Transaccion("C") Then
                                DarMensaje("Datos grabados")
                                Return NewID
                            End If
                        Else
                            _Sesion.Db.Transaccion("R")
                        End If
                    Else
                        ' A failed element INSERT rolls back before any note line is touched.
                        _Sesion.Db.Transaccion("R")
                        MsgBox("GrabarElemDeposito:Error al grabar la pesada " & NewID)
                    End If
                    Return ""
                Catch ex As Exception
                    MostrarError(ex, "")
                    _Sesion.Db.Transaccion("R")
                    Return ""
                End Try
            End Function
        End Class

        Partial Friend Class Edi

            ''' <summary>
            ''' Twelve characters are read as yyyyMMddHHmm and any other non-empty length as
            ''' yyyyMMdd. An empty input returns Nothing, which for a DateTime is its default value.
            ''' </summary>
            Private Shared Function DimeFecha(ByVal fechaEdi As String) As DateTime
                'Devuelve La fecha a partir del formtato AAAAMMDD-HHMM ó AAAAMMDD
                If fechaEdi = "" Then Return Nothing
                If fechaEdi.Length = 12 Then
                    Return Datos.TransformaFecha(fechaEdi, "yyyyMMddHHmm", "dd/MM/yyyy HH:mm")
                Else
                    Return Datos.TransformaFecha(fechaEdi, "yyyyMMdd", "dd/MM/yyyy")
                End If
            End Function
            ''' <summary>
            ''' Returns False for an empty order code and also when the document is already
            ''' conformed, because Exit Function leaves the default False. Otherwise it returns True
            ''' whatever the delete and update counts are.
            ''' </summary>
            Public Shared Function BorrarReferenciasDesadv(ByVal CodPedido As String) As Boolean
                Try
                    If CodPedido = "" Then Return False
                    If _ST.Core.Empresa.Docs.AlbV.EstaConformado(CodPedido, Nothing) Then
                        MsgBox("El documento " & CodPedido & " ya está conformado")
                        Exit Function
                    End If
                    ' Pallet EAN lines are removed before their pallet headers. The message
                    ' reports only the number of lines from this first delete.
                    Dim Sql As String = "DELETE FROM TB_PALET_EAN_LIN WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim Reg As Integer = _Sesion.Db.EjecutarSql(Sql, False)
                    DarMensaje(Reg & " LINEAS BORRADAS")
                    Sql = "DELETE FROM TB_PALET_EAN WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Reg = _Sesion.Db.EjecutarSql(Sql, False)
                    ' The header table name comes from configuration. Clearing EDI_DESADV for the
                    ' order comes after its pallet references are gone, and none of these
                    ' statements run in a transaction.
                    Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET EDI_DESADV=NULL WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Reg = _Sesion.Db.EjecutarSql(Sql, False)
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
            End Function
        End Class

    End Class
End Namespace
