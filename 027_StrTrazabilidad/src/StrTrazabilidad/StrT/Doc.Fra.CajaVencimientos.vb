' Writes semicolon-separated accounting lines to an open output file, keeps cash-box movements
' with a running balance, and manages invoice due-date rows. LineaKrFinances4 and LineaKrFinances
' build the same record: account, key, date, reference, debit, credit, an optional due date, the
' invoice number and the counterpart account. When a tax base is given, the record goes on with
' the base, the tax amount, a run of empty fields and three tax-report keys. Caja reads the latest
' balance through LeerSaldo, adds the amount and inserts a movement row that stores the new
' balance. Vencimientos chooses the purchase or sales due-date table through TablaV, and calls
' Calcular on the invoice after it deletes a row or clears the paid flag of a row.
Imports StrPrint.ImpresoraUtil
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class Fra


        Partial Public Class Contabilidad
            ''' <summary>
            ''' Returns True once the line is written. The ByRef parameters are only read and never
            ''' assigned. Any exception is shown to the user and then rethrown, so the caller still
            ''' has to handle it.
            ''' </summary>
            Private Shared Function LineaKrFinances4(ByVal NumeroArchivo As Integer, ByRef Fecha As Date, ByRef Cuenta As String,
                                                     ByRef ContraPartida As String, ByRef Debe As Double, ByRef Haber As Double,
                                                     ByRef Referencia As String, ByVal Clave As String, ByVal Clave347 As String,
                                                     ByVal Clave349 As String, ByVal Clave340 As String,
                                                     Optional ByRef BaseIva As Double = 0, Optional ByRef PorcIva As Double = 0,
                                                     Optional ByRef Vencimiento As Date = Nothing, Optional ByRef NumFra As String = "") As Boolean
                '**************************************************************************************
                'Función que graba las diferentes líneas en el archivo CONTABIF.TXT
                'para su integración en Krf Finances 4
                '***************************************************************************************
                Dim Linea As String
                ' Doc and Assento are never filled, so the third field and the eighth field of
                ' every line are always empty.
                Dim Doc As String = ""
                Dim Assento As String = ""

                Try
                    Doc = ""
                    Assento = ""

                    ' The fields go out in a fixed order, separated by ";". Fecha is written as
                    ' two-digit day, two-digit month and four-digit year.
                    Linea = Cuenta & ";" & Clave & ";" & Doc & ";" & Format(Fecha, "dd/MM/yyyy") & ";"
                    ' Debe and Haber are turned into text by implicit conversion, so they carry
                    ' the current culture's decimal separator. The block at the KritterSepPunto
                    ' check depends on this.
                    Linea = Linea & Referencia & ";" & Debe & ";" & Haber & ";" & Assento & ";"
                    ' An omitted Vencimiento is Nothing, which is Date.MinValue, and that is not
                    ' later than the OLE Automation base date. In that case only an empty field is
                    ' written, so the later fields stay in the same columns.
                    If DateValue(Vencimiento) > Date.FromOADate(0) Then
                        Linea = Linea & Format(Vencimiento, "dd/MM/yyyy") & ";"
                    Else
                        Linea = Linea & ";"
                    End If

                    Linea = Linea & NumFra & ";" & ContraPartida & ";"
                    ' The tax block is written only for a nonzero base. Lines without a base end
                    ' after the counterpart field, so they have fewer fields.
                    If BaseIva <> 0 Then
                        Linea = Linea & BaseIva & ";"
                        ' The tax amount is PorcIva times the base, formatted with two decimals in
                        ' the culture's style. For example, a base of 100 with PorcIva 0.21 writes
                        ' 21 with two decimals.
                        Linea = Linea & Format(PorcIva * BaseIva, "0.00") & ";"
                        ' These single separators and the long run that follows produce empty
                        ' fields, which keep the three report keys at fixed positions at the end
                        ' of the line.
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";;;;;;;;;;;;;;;;;;"
                        Linea = Linea & Clave347 & ";"
                        Linea = Linea & Clave349 & ";"
                        Linea = Linea & Clave340 & ";"

                    End If

                    ' When the KritterSepPunto parameter converts to a nonzero integer, every
                    ' occurrence of the culture's separator in the whole line becomes a point.
                    ' This includes any such character inside the account, reference or key text.
                    ' With "," as the separator, 12,5 becomes 12.5.
                    If _ST.Core.ParametroConfiguracion("KritterSepPunto").A_Integer Then
                        If _ST.Core.SeparadorDecimal <> "." Then
                            Linea = Linea.Replace(_ST.Core.SeparadorDecimal, ".")
                        End If
                    End If

                    ' PrintLine writes the line followed by a line break to the file number the
                    ' caller has already opened for output.
                    PrintLine(NumeroArchivo, Linea)
                    Return True

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Throw
                End Try

            End Function

            ''' <summary>
            ''' Builds exactly the same line as LineaKrFinances4. The two methods differ only in
            ''' their name.
            ''' </summary>
            Private Shared Function LineaKrFinances(ByVal NumeroArchivo As Integer, ByRef Fecha As Date, ByRef Cuenta As String,
                                                          ByRef ContraPartida As String, ByRef Debe As Double, ByRef Haber As Double,
                                                          ByRef Referencia As String, ByVal Clave As String, ByVal Clave347 As String,
                                                          ByVal Clave349 As String, ByVal Clave340 As String,
                                                          Optional ByRef BaseIva As Double = 0, Optional ByRef PorcIva As Double = 0,
                                                          Optional ByRef Vencimiento As Date = Nothing, Optional ByRef NumFra As String = "") As Boolean
                '**************************************************************************************
                'Función que graba las diferentes líneas en el archivo CONTABIF.TXT
                'para su integración en Krf Finances 4
                '***************************************************************************************
                Dim Linea As String
                Dim Doc As String = ""
                Dim Assento As String = ""

                Try
                    Doc = ""
                    Assento = ""

                    Linea = Cuenta & ";" & Clave & ";" & Doc & ";" & Format(Fecha, "dd/MM/yyyy") & ";"
                    Linea = Linea & Referencia & ";" & Debe & ";" & Haber & ";" & Assento & ";"
                    If DateValue(Vencimiento) > Date.FromOADate(0) Then
                        Linea = Linea & Format(Vencimiento, "dd/MM/yyyy") & ";"
                    Else
                        Linea = Linea & ";"
                    End If

                    Linea = Linea & NumFra & ";" & ContraPartida & ";"
                    If BaseIva <> 0 Then
                        Linea = Linea & BaseIva & ";"
                        Linea = Linea & Format(PorcIva * BaseIva, "0.00") & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";"
                        Linea = Linea & ";;;;;;;;;;;;;;;;;;"
                        Linea = Linea & Clave347 & ";"
                        Linea = Linea & Clave349 & ";"
                        Linea = Linea & Clave340 & ";"

                    End If

                    If _ST.Core.ParametroConfiguracion("KritterSepPunto").A_Integer Then
                        If _ST.Core.SeparadorDecimal <> "." Then
                            Linea = Linea.Replace(_ST.Core.SeparadorDecimal, ".")
                        End If
                    End If

                    PrintLine(NumeroArchivo, Linea)
                    Return True

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Throw
                End Try

            End Function

        End Class

        Public Class Caja
            ''' <summary>
            ''' Opens the shared selection helper on TB_CAJAS with code and description shown, and
            ''' returns the chosen COD_CAJA. Multiseleccion is passed through unchanged.
            ''' </summary>
            Public Shared Function Seleccionar(ByVal CasillaTexto As TextBox, Optional ByVal Multiseleccion As Boolean = False) As String
                Return _ST.Core.Utilidades.Seleccionar(CasillaTexto, "COD_CAJA,DESCRIPCION", "TB_CAJAS", "COD_CAJA,DESCRIPCION", "", "COD_CAJA", "Seleccione caja", Multiseleccion)
            End Function

            Public Shared Function DimeNombre(ByVal Caja As String) As String
                'Devuelve el nombre de una caja, dado su codigo
                Dim sSql As String
                Dim RsAux As Object()

                Try
                    ' The code is quoted with PonComillas. DimeValorCampos gives Nothing when no
                    ' row matches, so an unknown code returns an empty name.
                    sSql = "SELECT DESCRIPCION FROM TB_CAJAS WHERE COD_CAJA=" & _Sesion.Db.SQL.PonComillas(Caja)
                    RsAux = _Sesion.Db.DimeValorCampos(sSql)
                    If RsAux Is Nothing Then
                        Return ""
                    Else
                        Return RsAux(0).ToString
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try

            End Function

            ''' <summary>
            ''' Returns True only after the insert succeeds. It returns the default False for an
            ''' empty box code, for a balance that cannot be read, for a failed insert (after a
            ''' message box) and for an exception.
            ''' </summary>
            Public Shared Function RegistrarMov(ByVal Caja As String, ByVal Importe As Double, ByVal Concepto As String, ByVal Referencia As String, Optional ByVal IDCobro As String = "") As Boolean
                Dim Saldo As Double
                Dim SalAux As String

                Try
                    If Caja = "" Then Exit Function
                    If Not LeerSaldo(Caja, Saldo) Then Exit Function
                    ' The stored balance is the latest balance plus Importe, which may be
                    ' negative. For example, a latest balance of 150 and an Importe of -40 store a
                    ' SALDO of 110.
                    Saldo = Saldo + Importe

                    ' The statement starts with empty column and value lists. Each
                    ' ColocarCampoINSERT call adds one column and its value. IMPORTE and SALDO
                    ' pass A_Numero text together with the extra False argument, unlike the text
                    ' columns.
                    SalAux = "INSERT INTO TB_MOVIMIENTOS_CAJA () VALUES ()"
                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "COD_CAJA", Caja)
                    ' FECHA comes from _ST.Core.DimeFecha. LeerSaldo orders by this column, so
                    ' this row is read as the next balance only when its FECHA is the latest one.
                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "FECHA", _Sesion.Db.SQL.A_Fecha(_ST.Core.DimeFecha))
                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "IMPORTE", _Sesion.Db.SQL.A_Numero(Importe), False)
                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "CONCEPTO", Concepto)
                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "REFERENCIA", Referencia)
                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "ID_COBRO", IDCobro)
                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "USUARIO", _ST.Usuario)

                    SalAux = _Sesion.Db.SQL.ColocarCampoINSERT(SalAux, "SALDO", _Sesion.Db.SQL.A_Numero(Saldo), False)
                    If _Sesion.Db.EjecutarSql(SalAux) Then
                        SW.Util.DarMensaje("OK CAJA")
                        Return True
                    Else
                        MsgBox("ERROR GRABANDO MOV.CAJA")
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try


            End Function

            ''' <summary>
            ''' Returns 0 for an empty code, for a failed read and for an exception. A box with no
            ''' movements also gives 0, so a result of 0 does not tell these cases apart.
            ''' </summary>
            Public Shared Function DimeSaldo(ByRef Caja As String) As Double
                Dim Saldo As Double

                Try
                    If Caja = "" Then Exit Function

                    If LeerSaldo(Caja, Saldo) Then Return Saldo

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try

            End Function

            ' The balance comes from the row with the latest FECHA. If several rows share that
            ' FECHA, which one is read is left to the database. A failed query returns False.
            Private Shared Function LeerSaldo(ByVal Caja As String, ByRef Saldo As Double) As Boolean
                Dim Dt As DataTable = _Sesion.Db.DataTable("SELECT SALDO FROM TB_MOVIMIENTOS_CAJA WHERE COD_CAJA=" & _Sesion.Db.SQL.PonComillas(Caja) & " ORDER BY FECHA DESC")
                If Dt Is Nothing Then Return False
                ' When a box has no rows yet, its balance is 0, so the first movement stores a
                ' SALDO equal to its Importe.
                Saldo = If(Dt.Rows.Count = 0, 0, _Sesion.Db.A_Double(Dt.Rows(0)(0)))
                Return True
            End Function
        End Class


        ''' <summary>
        ''' Each member has an explicit value, so the numeric codes stay the same even if the
        ''' members are reordered.
        ''' </summary>
        Enum LineasAlb
            UnaLineaPorAlbaran = 0
            UnaLineaPorLinea = 1
            UnaLineaPorConcepto = 2
            UnaLineaPorCentro = 3
        End Enum

        Public Class Vencimientos

            ''' <summary>
            ''' A line number of 0 opens the due-date form for a new row. The method returns True
            ''' only when the dialog closes with OK, and Using disposes the form in every case.
            ''' </summary>
            Public Shared Function Nuevo(ByVal EsCompra As Boolean, ByVal CodFra As String) As Boolean
                Try
                    Using F As New FFraVencimiento
                    F.z_CodFra = CodFra
                    F.z_EsCompra = EsCompra
                    F.z_NumeroVencimiento = 0
                    If F.ShowDialog() = DialogResult.OK Then
                        Return True
                    End If
                    End Using

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Opens the same form on an existing due-date line and returns True only when the
            ''' dialog closes with OK.
            ''' </summary>
            Public Shared Function Editar(ByVal EsCompra As Boolean, ByVal CodFra As String, ByVal NumeroVencimiento As Integer) As Boolean
                Try
                    Using F As New FFraVencimiento
                    F.z_CodFra = CodFra
                    F.z_EsCompra = EsCompra
                    F.z_NumeroVencimiento = NumeroVencimiento
                    If F.ShowDialog() = DialogResult.OK Then
                        Return True
                    End If
                    End Using

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Deletes the single row identified by the invoice code and LINEA. Calcular runs only
            ''' after a successful delete.
            ''' </summary>
            Public Shared Function Borrar(ByVal EsCompra As Boolean, ByVal CodFra As String, ByVal NumeroVencimiento As Integer) As Boolean
                Dim sSql As String

                Try
                    ' If the user answers No, the function leaves with its default result, False.
                    If MsgBox("¿Está seguro de que desea borrar el vencimiento?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function

                    sSql = "DELETE FROM " & TablaV(EsCompra)
                    sSql = sSql & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                    sSql = sSql & " AND LINEA=" & NumeroVencimiento.ToString

                    If _Sesion.Db.EjecutarSql(sSql) Then
                        Calcular(EsCompra, CodFra, False)
                        Return True
                    Else
                        MsgBox("Error borrando vencimiento")
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' True selects the purchase due-date table and False the sales one. Borrar and
            ''' AnularCobro build their SQL on this choice.
            ''' </summary>
            Public Shared Function TablaV(ByVal EsCompra As Boolean) As String
                Try
                    If EsCompra Then
                        Return "TB_FRAC_VENC"
                    Else
                        Return "TB_FRAV_VENC"
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Keeps the due-date row and only sets PAGADO to 0 on it. After that, Calcular runs on
            ''' the invoice just as it does after a delete.
            ''' </summary>
            Public Shared Function AnularCobro(ByVal EsCompra As Boolean, ByVal CodFra As String, ByVal NumeroVencimiento As Integer) As Boolean
                Dim sSql As String

                Try
                    If MsgBox("¿Está seguro de que desea anular el cobro?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Function

                    sSql = "UPDATE " & TablaV(EsCompra) & " SET PAGADO=0"
                    sSql = sSql & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                    sSql = sSql & " AND LINEA=" & NumeroVencimiento.ToString

                    If _Sesion.Db.EjecutarSql(sSql) Then
                        Calcular(EsCompra, CodFra, False)
                        Return True
                    Else
                        MsgBox("Error anulando cobro")
                    End If

                Catch ex As Exception
                    SW.Util.MostrarError(ex)
                End Try

            End Function

        End Class




    End Class
End Class
End Namespace
