' Turns one sales or purchase invoice into accounting lines written to an already opened text
' file, then marks the invoice as posted. Exportar reads the invoice header, its VAT summary rows
' and its detail lines. For each summary row it emits third-party, withholding, VAT, surcharge and
' base lines, and sends each one to LineaArchivoConta. That dispatcher picks a line builder from
' TipoCont, and LineaContaplus produces the fixed-width record for type 1. Two shared fields cache
' contrapartida settings that are read from configuration on the first call only. The caller must
' have opened NumeroArchivo for output, since the builders write to it with PrintLine.
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc
    Partial Friend Class Fra
        Partial Public Class Contabilidad

            ''' <summary>
            ''' Contrapartida setting for purchase invoices. The value "DEFECTO" means the
            ''' CuentaContraP obtained from ColocarCuentas is used instead of this text.
            ''' </summary>
            Private Shared ContraPartidaProve As String
            ''' <summary>
            ''' Contrapartida setting for sales invoices, with the same "DEFECTO" rule as the
            ''' purchase setting.
            ''' </summary>
            Private Shared ContraPartidaCliente As String

            ''' <summary>
            ''' Set after the first read, so both contrapartida settings are fetched once and never
            ''' reread while these shared fields live.
            ''' </summary>
            Private Shared LeidaVariableConfigura As Boolean
            ''' <summary>
            ''' Zero amount passed wherever a debit, credit, base or rate field is empty, and used
            ''' as the default of the optional numeric parameters.
            ''' </summary>
            Private Const Cero As Double = 0

            ''' <summary>
            ''' Returns True only when at least one summary row was processed and the header update
            ''' affected a row. Every early exit and every caught exception leaves the default
            ''' False. Asiento and TipoCont are passed unchanged to every line written for this
            ''' invoice.
            ''' </summary>
            Public Shared Function Exportar(ByVal NumeroArchivo As Integer, ByRef TablaCab As String, ByRef CodFra As String, ByRef Asiento As Integer, ByRef TipoCont As Integer, ByVal FLista As SW.FListaMensajes) As Boolean
                Dim Ok As Boolean

                Try
                    'Tendré que grabar en la serie y numero de factura o bien el numero que se hubiera generado al grabar el documento
                    'DE PROVEEDORES----------------  (debería hacerse la bifurcación dentro aquí?)
                    'al debe: la cuenta de gasto configurada en Terceros, dimeCtaComp o bien dimeCtaVenta
                    'al debe: la cuenta de iva configurada en el maestro tipos de iva
                    'al haber: la cuenta de proveedor configurada en Terceros DimeCtaProve
                    Dim TablaRes As String = ""
                    Dim TablaLin As String = ""
                    Dim Serie As String = ""

                    Dim EsProvee As Boolean

                    ' Loads the contrapartida settings on the first call only; later calls reuse
                    ' the cached values.
                    If Not LeidaVariableConfigura Then
                        ContraPartidaProve = _ST.Core.ParametroConfiguracion("ContContrapProve")
                        ContraPartidaCliente = _ST.Core.ParametroConfiguracion("ContContrapCliente")
                        LeidaVariableConfigura = True
                    End If

                    ' Chooses summary and detail tables and the numbering setting from the header
                    ' table. Only the purchase header sets EsProvee. Any other TablaCab leaves
                    ' both table names empty and treats the invoice as a sale.
                    Select Case TablaCab
                        Case TablaFraVCab
                            TablaRes = TablaFraVRes
                            TablaLin = TablaFraVLin
                            Serie = _ST.Core.ParametroConfiguracion("TipoNumeroFraV_P_D")
                        Case TablaFraCCab
                            TablaRes = TablaFraCRes
                            TablaLin = TablaFraCLin
                            Serie = _ST.Core.ParametroConfiguracion("TipoNumeroFraC_P_D")
                            EsProvee = True
                    End Select

                    Dim CuentaTercero As String = ""
                    Dim CuentaContraP As String = ""
                    ' On failure the invoice is logged and nothing is written. CuentaTercero is
                    ' overwritten from the header below, so only CuentaContraP from this call is
                    ' used further on.
                    If (ColocarCuentas(TablaCab, TablaLin, CodFra, EsProvee, CuentaTercero, CuentaContraP, "")) Then
                    Else
                        FLista.NuevaLinea("Cuentas incorrectas: " & CodFra)
                        Exit Function
                    End If


                    Dim CarDebe As String
                    ' Setting "P" selects column NUMERO; any other value selects NUMEROD through
                    ' the suffix appended to the column name.
                    If Serie = "P" Then
                        CarDebe = ""
                    Else
                        CarDebe = "D"
                    End If

                    Dim Fecha1 As Date
                    Dim Vencimiento As Date
                    Dim NumeroFra As String
                    Dim Referencia As String


                    ' vCampos is read by position, so the column order here fixes the indices used
                    ' below. Single quotes in CodFra are doubled to keep the literal intact.
                    Dim Sql As String = "SELECT FECHA,CUENTA_CONT,NUMERO" & CarDebe & ",REF_TERCERO,RegIva,RAZON_SOCIAL,VENCIMIENTO_PREV,SERIE,COD_TERCERO FROM " & TablaCab & " " _
                        & "WHERE COD_FACTURA='" & Replace(CodFra, "'", "''") & "'"
                    Dim vCampos() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    ' A missing header is logged and returns False before any line is written.
                    If vCampos Is Nothing Then
                        FLista.NuevaLinea("No encontrada " & CodFra)
                        Exit Function
                    End If

                    If IsDate(vCampos(0)) Then Fecha1 = CDate(vCampos(0))
                    CuentaTercero = vCampos(1).ToString

                    Dim SerieN As String = vCampos(7).ToString & "-"

                    Dim CodCliente As String = vCampos(8).ToString

                    ' Twelve characters is the width of the account fields in the fixed-width
                    ' record, so longer accounts are rejected before any output.
                    If Len(CuentaTercero) > 12 Then
                        FLista.NuevaLinea("Cuenta tercero demasiado larga & " & CodFra & "-Cuenta:" & CuentaTercero)
                        Exit Function
                    End If



                    ' Purchases use the supplier's own reference. Sales build series, hyphen and
                    ' number; for example series A and number 15 give "A-15".
                    If EsProvee Then
                        Referencia = vCampos(3).ToString
                    Else
                        Referencia = SerieN & Format(vCampos(2), "")
                    End If

                    ' Kept before the prefix is added, so builders get the bare invoice number,
                    ' while Referencia becomes the descriptive text.
                    NumeroFra = Referencia ' Siempre está en la referencia (Si no, entra por el otro lado)

                    Dim Regiva As String = vCampos(4).ToString
                    Dim RazonSocial As String = vCampos(5).ToString

                    ' Prefix, number and company name are fitted to 25 characters. For example
                    ' "N-FRA:A-15 " is followed by as much of the name as fits.
                    Referencia = AjustaLongitud("N-FRA:" & Referencia & " " & RazonSocial, 25, False)

                    If IsDate(vCampos(6)) Then Vencimiento = CDate(vCampos(6))


                    Dim sTipoIva As String
                    Dim BaseIva As Double
                    Dim PorcIva As Double
                    Dim PorcRe As Double
                    Dim CuotaIva As Double
                    Dim CuotaRe As Double
                    Dim TotalFra As Double
                    Dim ClaveTipoOperacion As String
                    Dim ClaveProvinciaVenta As String
                    Dim ClaveListado340 As String

                    ' Without a VAT regime neither the operation keys nor the CTA_IVA_/CTA_RE_
                    ' field names can be resolved, so the invoice is rejected.
                    If Regiva = "" Then
                        FLista.NuevaLinea("Régimen de iva sin definir en la factura " & CodFra)
                        Exportar = False
                        Exit Function
                    End If

                    ' The three report keys come from the operation-type master by regime and are
                    ' copied onto every line of the entry.
                    ClaveTipoOperacion = _ST.Core.Sistema.TiposOperacion.ValorCampo_s(Regiva, "CLAVE_347", False)
                    ClaveProvinciaVenta = _ST.Core.Sistema.TiposOperacion.ValorCampo_s(Regiva, "CLAVE_349", False)
                    ClaveListado340 = _ST.Core.Sistema.TiposOperacion.ValorCampo_s(Regiva, "CLAVE_340", False)

                    Dim CadFecha As String
                    CadFecha = STR_PonEspacios(Format(Asiento, ""), 6, True, False)
                    CadFecha = CadFecha & Format(Fecha1, "yyyy") & Format(Fecha1, "MM") & Format(Fecha1, "dd")


                    ' Ordered by LINEA, one row per VAT summary line; each row produces its own
                    ' third-party, VAT and base lines. DrR(0) through DrR(5) follow the column
                    ' order here.
                    Sql = "SELECT TIPO_IVA,TIPO_RE,BASE_EUR,IVA_EUR,RE_EUR,TOTAL_EUR,CodIva,IRPF_EUR FROM " & TablaRes & " WHERE COD_FACTURA='" & Replace(CodFra, "'", "''") & "' ORDER BY LINEA"
                    Dim DtR As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)

                    If Not DtR Is Nothing Then
                        For Each DrR As DataRow In DtR.Rows

                            Dim CuentaIva As String = ""
                            Dim CuentaRe As String = ""
                            Dim CodIva As String = DrR("CodIva").ToString
                            'El dato del IRPF tomarlo directamente de la linea 
                            Dim ImpIrpf As Double = _Sesion.Db.A_Double(DrR("IRPF_EUR"))
                            ' The withholding is added back, so the third-party line carries the
                            ' gross amount. For example TOTAL_EUR 85 with IRPF_EUR 15 gives 100,
                            ' and the two withholding lines then move 15 off the third party,
                            ' leaving a net 85.
                            TotalFra = _Sesion.Db.A_Double(DrR(5)) + ImpIrpf

                            If EsProvee Then

                                Dim CuentaProve As String
                                ' Purchase side: third party credited with the total, with
                                ' CuentaProve written as contrapartida.
                                If ContraPartidaProve = "DEFECTO" Then
                                    CuentaProve = CuentaContraP
                                Else
                                    CuentaProve = ContraPartidaProve
                                End If

                                Dim Ccpro_irpf As String
                                ' The withholding pair is written only when the row has a non-zero
                                ' withholding. The supplier's withholding account is credited and
                                ' the third party debited by the same amount.
                                If Not ImpIrpf = 0 Then
                                    Ccpro_irpf = Datos.Terceros.DimeDato(CodCliente, "CPRO_IRPF")
                                    ' Fixed fallback account used when the third party has no
                                    ' withholding account configured.
                                    If Ccpro_irpf = "" Then Ccpro_irpf = "47300002"
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, Ccpro_irpf, "", Cero, ImpIrpf, Referencia, "   ", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, Vencimiento, NumeroFra)
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaTercero, "", ImpIrpf, Cero, Referencia, "   ", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, Vencimiento, NumeroFra)

                                End If

                                LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaTercero, CuentaProve, Cero, TotalFra, Referencia, "NFA", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, Vencimiento, NumeroFra)
                            Else
                                Dim CuentaProve As String

                                ' Sales side mirrors the purchase side: third party debited with
                                ' the total, withholding account debited and the third party
                                ' credited.
                                If ContraPartidaCliente = "DEFECTO" Then
                                    CuentaProve = CuentaContraP
                                Else
                                    CuentaProve = ContraPartidaCliente
                                End If

                                Dim Ccpro_irpf As String
                                If Not ImpIrpf = 0 Then
                                    Ccpro_irpf = Datos.Terceros.DimeDato(CodCliente, "CCLI_IRPF_ALQUILER")
                                    If Ccpro_irpf = "" Then Ccpro_irpf = "47300002"
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, Ccpro_irpf, "", ImpIrpf, Cero, Referencia, "   ", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, Vencimiento, NumeroFra)
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaTercero, "", Cero, ImpIrpf, Referencia, "   ", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, Vencimiento, NumeroFra)
                                End If

                                ' Written after any withholding pair, so the third-party lines of
                                ' a row always come in this order.
                                LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaTercero, CuentaProve, TotalFra, Cero, Referencia, "NFA", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, Vencimiento, NumeroFra)
                            End If

                            ' PASAMOS EL IVA 
                            '24/04/2019
                            CuentaIva = _ST.Core.Sistema.TiposIva.ValorCampo(CodIva, "CTA_IVA_" & Regiva, False).ToString
                            ' The VAT account is looked up by VAT code in the field named after
                            ' the regime. VAT is debited on purchases and credited on sales, and
                            ' the line carries base and rates so the builder can fill the VAT
                            ' fields.
                            If Not CuentaIva = "" Then
                                If EsProvee Then
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaIva, CuentaTercero, _Sesion.Db.A_Double(DrR(3)), Cero, Referencia, "IRE", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, True, _Sesion.Db.A_Double(DrR(2)), _Sesion.Db.A_Double(DrR(0)), _Sesion.Db.A_Double(DrR(1)), , NumeroFra)
                                Else
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaIva, CuentaTercero, Cero, _Sesion.Db.A_Double(DrR(3)), Referencia, "IRE", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, True, _Sesion.Db.A_Double(DrR(2)), _Sesion.Db.A_Double(DrR(0)), _Sesion.Db.A_Double(DrR(1)), , NumeroFra)
                                End If
                            Else
                                ' A missing VAT account with a non-zero amount only shows a
                                ' message; export goes on without that line.
                                If _Sesion.Db.A_Double(DrR(3)) <> 0 Then MsgBox("Error: La cuenta de iva no está definidida en la tabla de tipos de iva. Campo: CTA_IVA_" & Regiva & vbCrLf & " EL ARCHIVO SERÁ INCORRECTO")
                            End If
                            ' The surcharge line is written only for a non-zero amount, with the
                            ' account taken from CTA_RE_ plus the regime. The account read is not
                            ' checked for emptiness.
                            If Not _Sesion.Db.A_Double(DrR(4)) = 0 Then
                                CuentaRe = _ST.Core.Sistema.TiposIva.ValorCampo(CodIva, "CTA_RE_" & Regiva, False).ToString
                                If EsProvee Then
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaRe, CuentaTercero, _Sesion.Db.A_Double(DrR(4)), Cero, Referencia, "IRE", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, True, _Sesion.Db.A_Double(DrR(2)), _Sesion.Db.A_Double(DrR(0)), _Sesion.Db.A_Double(DrR(1)), , NumeroFra)
                                Else
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaRe, CuentaTercero, Cero, _Sesion.Db.A_Double(DrR(4)), Referencia, "IRE", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, True, _Sesion.Db.A_Double(DrR(2)), _Sesion.Db.A_Double(DrR(0)), _Sesion.Db.A_Double(DrR(1)), , NumeroFra)
                                End If
                            End If

                            ' Starts from the summary base; each detail group written below is
                            ' subtracted from it.
                            Dim BaseTotal As Double
                            BaseTotal = _Sesion.Db.A_Double(DrR(2))

                            ' Accounts whose lines add up to zero are left out, so the last group read has
                            ' a base to take the remainder.
                            Sql = "SELECT SUM(BASE_EUR),CUENTA_CONT FROM " & TablaLin & " " _
                                & "WHERE COD_FACTURA='" & Replace(CodFra, "'", "''") & "' AND CodIva='" & Replace(CodIva, "'", "''") & "' GROUP BY CUENTA_CONT HAVING SUM(BASE_EUR)<>0"

                            ' No detail groups, or a failed query, leaves the full summary base in
                            ' BaseTotal for the imbalance line below.
                            Dim DtL As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                            If Not DtL Is Nothing Then
                                Dim BaseLinea As Double
                                For Each DrL As DataRow In DtL.Rows
                                    ' Each group sum is rounded by formatting with Gl_FormatoEur
                                    ' and converting back to a number before it is used.
                                    BaseLinea = Format(_Sesion.Db.A_Double(DrL(0)), Gl_FormatoEur).A_Double
                                    If Not BaseLinea = 0 Then
                                        BaseTotal = BaseTotal - BaseLinea
                                        ' Each rounded group is taken off the summary base. If
                                        ' what is left after the last group is non-zero and within
                                        ' ±1, it is folded into that group so the entry balances. Example:
                                        ' base 100.00 with groups 33.33, 33.33 and 33.33 leaves
                                        ' 0.01 after the third group, so that line is written as
                                        ' 33.34.
                                        If BaseTotal <> 0 And Math.Abs(BaseTotal) <= 1 And DtL.Rows.IndexOf(DrL) = DtL.Rows.Count - 1 Then
                                            BaseLinea = BaseLinea + BaseTotal
                                            BaseTotal = 0
                                        End If
                                        ' Aquí tiraré las líneas. Calculando si va al debe o al haber
                                        If EsProvee Then
                                            LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, DrL(1).ToString, CuentaTercero, BaseLinea, Cero, Referencia, "NFA", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, , NumeroFra)
                                        Else
                                            LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, DrL(1).ToString, CuentaTercero, Cero, BaseLinea, Referencia, "NFA", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, , NumeroFra)
                                        End If
                                    End If
                                Next
                            End If

                            ' Whatever is left unabsorbed is posted to CuentaContraP so the entry
                            ' still balances. This covers a gap beyond ±1 or a summary row with no
                            ' detail groups. Bases go to the debit on purchases and to the credit
                            ' on sales.
                            If Not BaseTotal = 0 Then
                                ' Descuadre 
                                If EsProvee Then
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaContraP, CuentaTercero, BaseTotal, Cero, Referencia, "NFA", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, , NumeroFra)
                                Else
                                    LineaArchivoConta(NumeroArchivo, TipoCont, Asiento, Fecha1, CuentaContraP, CuentaTercero, Cero, BaseTotal, Referencia, "NFA", ClaveTipoOperacion, ClaveProvinciaVenta, ClaveListado340, , Cero, Cero, Cero, , NumeroFra)
                                End If
                            End If

                            ' Set per processed row, so an invoice with no summary rows never
                            ' reaches the header update.
                            Ok = True
                        Next
                    End If
                    ' Lines already printed are not removed when this point is not reached or the
                    ' update fails.
                    If Ok Then
                        ' Marks the invoice as posted with the current date and user. The result
                        ' is True only when the update reports a non-zero count.
                        Exportar = (_Sesion.Db.EjecutarSql("UPDATE " & TablaCab & " SET CH_CONTA=1,FECHA_CONTA=" & _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha(False), False) & ", USUARIO_CONTA='" & Replace(_ST.Usuario, "'", "''") & "' WHERE COD_FACTURA='" & Replace(CodFra, "'", "''") & "'", False) <> 0)
                        If Not Exportar Then FLista.NuevaLinea("Error contab.-" & CodFra)
                    End If

                Catch ex As Exception
                    ' The exception text is logged and the function returns False; lines already
                    ' written for this invoice stay in the file.
                    FLista.NuevaLinea(ex.ToString & vbCrLf & "COMPRUEBE FACTURA " & CodFra)
                End Try
            End Function

            ''' <summary>
            ''' Maps the common line data to the argument list of the builder for the chosen format.
            ''' Any TipoCont other than 1, 2 or 4 writes nothing and returns False.
            ''' </summary>
            Private Shared Function LineaArchivoConta(ByVal NumeroArchivo As Integer, ByRef TipoCont As Integer, ByRef Asiento As Integer, _
                                                             ByRef Fecha As Date, ByRef Cuenta As String, ByRef ContraPartida As String, _
                                                             ByRef Debe As Double, ByRef Haber As Double, ByRef Referencia As String, _
                                                             ByVal Clave As String, ByVal Clave347 As String, ByVal Clave349 As String, ByVal Clave340 As String, _
                                                             Optional ByVal EsIva As Boolean = False, Optional ByRef BaseIva As Double = Cero, Optional ByRef PorcIva As Double = Cero, _
                                                             Optional ByRef PorcRe As Double = Cero, Optional ByRef Vencimiento As Date = Nothing, Optional ByRef NumFra As String = "") As Boolean

                ' Formats 2 and 4 take the report keys, the clave and the due date, while format 1
                ' uses the VAT flag and the surcharge rate instead.
                Select Case TipoCont
                    Case 1 ' Contaplus
                        LineaArchivoConta = LineaContaplus(NumeroArchivo, Asiento, Fecha, Cuenta, ContraPartida, Debe, Haber, Referencia, NumFra, EsIva, BaseIva, PorcIva, PorcRe)

                    Case 2 ' krfinances
                        LineaArchivoConta = LineaKrFinances(NumeroArchivo, Fecha, Cuenta, ContraPartida, Debe, Haber, Referencia, Clave, Clave347, Clave349, Clave340, BaseIva, PorcIva, Vencimiento, NumFra)
                    Case 4 ' krfinances 4
                        LineaArchivoConta = LineaKrFinances4(NumeroArchivo, Fecha, Cuenta, ContraPartida, Debe, Haber, Referencia, Clave, Clave347, Clave349, Clave340, BaseIva, PorcIva, Vencimiento, NumFra)
                End Select


            End Function

            ''' <summary>
            ''' Builds one fixed-width line and prints it to NumeroArchivo, returning True. Any
            ''' error is shown and rethrown, so Exportar's handler logs it against the invoice.
            ''' </summary>
            Private Shared Function LineaContaplus(ByVal NumeroArchivo As Integer, ByRef Asiento As Integer, _
                                                 ByRef Fecha As Date, ByRef Cuenta As String, ByRef ContraPartida As String, _
                                                 ByRef Debe As Double, ByRef Haber As Double, ByRef Referencia As String, ByVal NumeroFra As String, _
                                                 Optional ByRef EsIva As Boolean = False, Optional ByRef BaseIva As Double = Cero, Optional ByRef PorcIva As Double = Cero, Optional ByRef PorcRe As Double = Cero) As Boolean

                Dim Linea As String
                Try
                    ' Sales invoice numbers have the form series-number, so this branch applies to
                    ' them.
                    If InStr(NumeroFra, "-") > 0 Then
                        SL.Datos.VCad(NumeroFra, "-")
                    End If

                    Dim Fecha1 As String

                    ' Entry number padded to 6 characters followed by year, month and day as 8
                    ' digits, giving a 14-character prefix.
                    Fecha1 = STR_PonEspacios(Format(Asiento, ""), 6, True, False)
                    Fecha1 = Fecha1 & Format(Fecha, "yyyy") & Format(Fecha, "MM") & Format(Fecha, "dd")

                    ' Account and contrapartida each take 12 characters, the width Exportar
                    ' enforces on the third-party account.
                    Linea = Fecha1 & STR_PonEspacios(Cuenta, 12, False, False) & STR_PonEspacios(ContraPartida, 12, False, False)
                    Linea = Linea & STR_PonEspacios(Format(0, "0.00"), 16, True, False)
                    ' Referencia is ByRef, so the truncation to 25 characters also applies to the
                    ' caller's variable.
                    If Len(Referencia) > 25 Then Referencia = Left(Referencia, 25)
                    Linea = Linea & STR_PonEspacios(Referencia, 25, False, False)
                    Linea = Linea & STR_PonEspacios(Format(0, "0.00"), 16, True, False)
                    ' Non-VAT lines print a zero in the invoice-number field and force base and
                    ' rates to zero, so only VAT lines show those amounts.
                    If Not EsIva Then
                        Linea = Linea & "       0"
                        BaseIva = Cero
                        PorcIva = Cero
                        PorcRe = Cero
                    Else
                        ' VAT lines carry the invoice number in an 8-character field.
                        Linea = Linea & STR_PonEspacios(NumeroFra, 8, True, False)
                    End If
                    Linea = Linea & STR_PonEspacios(Format(0, "0.00"), 16, True, False)
                    Linea = Linea & STR_PonEspacios(Format(PorcIva, "0.00"), 5, True, False)
                    Linea = Linea & STR_PonEspacios(Format(PorcRe, "0.00"), 5, True, False)
                    ' The invoice number again, prefixed with "NF" and fitted to 25 characters,
                    ' followed by a fixed "00".
                    Linea = Linea & STR_PonEspacios("NF" & NumeroFra, 25, False, False) & "00"
                    ' Fixed block that fills the fields between the reference and the amounts with
                    ' constant zeros and padding.
                    Linea = Linea & "     0        0.000000            0.00            0.00                       0.002"
                    ' Debit, credit and VAT base follow, each formatted with two decimals in a
                    ' 16-character field.
                    Linea = Linea & STR_PonEspacios(Format(Debe, "0.00"), 16, True, False)
                    Linea = Linea & STR_PonEspacios(Format(Haber, "0.00"), 16, True, False)
                    Linea = Linea & STR_PonEspacios(Format(BaseIva, "0.00"), 16, True, False)
                    ' The remaining fields are fixed flags, blanks and zero amounts closing the
                    ' record.
                    Linea = Linea & "F"
                    Linea = Linea & "          "
                    Linea = Linea & " "
                    Linea = Linea & "       0"
                    Linea = Linea & "            0.00"
                    Linea = Linea & "            0.00"
                    Linea = Linea & "F"
                    Linea = Linea & "        "
                    Linea = Linea & "E"
                    ' Format uses the current decimal separator, so it is replaced by a point. The
                    ' replacement covers the whole line, including the reference text.
                    If Not _ST.Core.SeparadorDecimal = "." Then Linea = Linea.Replace(_ST.Core.SeparadorDecimal, ".")

                    ' Writes the record plus a line break to the file that the caller opened under
                    ' NumeroArchivo.
                    PrintLine(NumeroArchivo, Linea)
                    Return True
                Catch ex As Exception
                    ' The error is shown first and then rethrown, so the caller still sees the
                    ' failure.
                    SW.Util.MostrarError(ex, "")
                    Throw
                End Try
            End Function

        End Class
    End Class

End Class
End Namespace
