Namespace StrTrazabilidad

    ' What FFra and its callers use: the invoice read into the
    ' form, its header saved (a new invoice is made by Doc.Fra.GrabarCabecera), the
    ' totals recalculated and the invoice printed.
    Partial Public Class FFra

        ''' <summary>Reads the invoice CodFra (header, totals and lines) into the form; a new invoice shows empty.</summary>
        Public Function RellenaFRA() As Boolean
            Try
                LCodigo.Text = CodFra
                If CodFra = "" Then
                    LvLineas.Items.Clear()
                    Return True
                End If
                Dim dt As DataTable = _Sesion.Db.DataTable("SELECT * FROM " & TablaCab & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra), Nothing, "Table", False)
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
                Dim r As DataRow = dt.Rows(0)
                Dim v = Function(c As String) If(dt.Columns.Contains(c), r(c).ToString, "")
                TTercero.Text = v("COD_TERCERO") : LTipo.Text = v("TIPO_TERCERO") : TCentro.Text = v("COD_CENTRO")
                LTercero.Text = v("RAZON_SOCIAL")
                If IsDate(v("FECHA")) Then TFecha.Text = Format(CDate(v("FECHA")), "d")
                LEstado.Text = v("ESTADO") : LDoc.Text = v("TIPO_DOC") : LNumeroD.Text = v("NUMEROD")
                If v("DIVISA") <> "" Then LDivisa.Text = v("DIVISA")
                TRefTercero.Text = v("REF_TERCERO")
                If v("RegIva") <> "" Then SL_TipoOperacion.Text = v("RegIva")
                If v("TIPO_FRA") <> "" Then SL_TipoFactura.Text = v("TIPO_FRA")
                LBruto.Text = Format(SL.__DB.__A_Double(v("BRUTO_DIV")), FMTMoneda)
                LBase.Text = Format(SL.__DB.__A_Double(v("BASE_DIV")), FMTMoneda)
                LIva.Text = Format(SL.__DB.__A_Double(v("IVA_DIV")), FMTMoneda)
                LRec.Text = Format(SL.__DB.__A_Double(v("RE_DIV")), FMTMoneda)
                LTotalFra.Text = Format(SL.__DB.__A_Double(v("TOTAL_DIV")), FMTMoneda)
                _Editable = v("ESTADO") = "" OrElse v("ESTADO") = "P"
                Dim lin As DataTable = _Sesion.Db.DataTable("SELECT NUM_LINEA,CODIGO,CONCEPTO,UD,KG,PRECIO_DIVISA,IMPORTE_BRUTO,BASE_EUR,P_IVA,ALBARAN FROM " & TablaLin & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra) & " ORDER BY NUM_LINEA", Nothing, "Table", False)
                If lin IsNot Nothing Then SW.Form.Control.LV.RellenaLV(LvLineas, lin)
                TabControlPie_SelectedIndexChanged(TabControlPie, EventArgs.Empty)
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>Saves the header; a new invoice gets its code and number first. False when something needed is missing.</summary>
        Public Function GrabarCabecera() As Boolean
            Try
                If TTercero.Text = "" Then MsgBox("Indique el tercero") : Return False
                If Not IsDate(TFecha.Text) Then MsgBox("Fecha incorrecta") : Return False
                Dim Fecha As Date = CDate(TFecha.Text)
                If CodFra = "" Then
                    ' The header as Nueva factura makes it: its number, the third party's name, payment
                    ' method and due date, and the currency's rates.
                    CodFra = StrT.Doc.Fra.GrabarCabecera(EsCompra, LDoc.Text, Fecha, CoDelegacion.Text, TSerie.Text, TTercero.Text, TCentro.Text, LTipo.Text, LDivisa.Text, 0, False, "",
                                                         RegIvaPredefinido:=SL_TipoOperacion.Text, RefTercero:=TRefTercero.Text)
                    If CodFra = "" Then Return False
                End If
                ' The rate of the invoice's currency, which its totals are worked out in.
                Dim Cambio As Double = SL.__DB.__A_Double(LCambioEur.Text)
                If Cambio = 0 Then _ST.Core.Sistema.Monedas.DimeCambioPTS(LDivisa.Text, Cambio)
                Dim Sql As String = "UPDATE " & TablaCab & " SET COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(TTercero.Text) &
                                    ",TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(LTipo.Text) &
                                    ",COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(TCentro.Text) &
                                    ",FECHA=" & _Sesion.Db.SQL.A_Fecha(Fecha) &
                                    ",TIPO_DOC=" & _Sesion.Db.SQL.PonComillas(LDoc.Text) &
                                    ",DIVISA=" & _Sesion.Db.SQL.PonComillas(LDivisa.Text) &
                                    ",REF_TERCERO=" & _Sesion.Db.SQL.PonComillas(TRefTercero.Text) &
                                    ",RegIva=" & _Sesion.Db.SQL.PonComillas(SL_TipoOperacion.Text) &
                                    ",CAMBIO_EUR=" & _Sesion.Db.SQL.A_Numero(Cambio) &
                                    " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                _Sesion.Db.EjecutarSql(Sql, False)
                LCodigo.Text = CodFra
                Return True
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
                Return False
            End Try
        End Function

        ''' <summary>Recalculates the invoice's totals and shows it again.</summary>
        Private Function Recalcular() As Boolean
            If CodFra = "" Then Return False
            StrT.Doc.Fra.Calcular(EsCompra, CodFra, True)
            Return RellenaFRA()
        End Function

        ''' <summary>Prints the invoice in view (VistaPrevia shows it on screen first).</summary>
        Private Function Imprimir(VistaPrevia As Boolean) As Boolean
            If CodFra = "" Then MsgBox("Grabe antes la factura") : Return False
            Return StrT.Doc.Fra.Imprimir(EsCompra, CodFra, VistaPrevia)
        End Function

    End Class

End Namespace
