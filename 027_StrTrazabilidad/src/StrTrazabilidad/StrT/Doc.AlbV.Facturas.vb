' Turns a closed sales delivery note into an invoice, and provides the header queries, checks and
' small screen helpers around that step. GenerarFactura reads the note's header through
' DimeValorCampos and DimeValorCampo. It refuses notes that are voided, already invoiced or not
' closed, creates an invoice header and imports the note's lines into it. It then patches that
' header with a direct SQL UPDATE before recalculating it and, on request, finalising and printing
' it. CalculaComision prices every line of a note against a commission table and writes each
' amount back into its line. The remaining helpers read or fill header fields, clear the closing
' date, fill a combo box and open a label form, reporting problems through message boxes or
' MostrarError instead of throwing.
Option Explicit On

Imports SW
Imports SL
Imports StrExtensiones
Imports StrTrazabilidad.StrT.Datos
Imports StrTrazabilidad.StrT.FTPtr
Imports StrTrazabilidad.StrT.FVentas
Imports NorsaNia

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc
#Region "FACTURAS"
        Partial Friend Class AlbV
            Public Shared Function GenerarFactura(ByVal codPedido As String, Optional ByVal sFecha As String = "", Optional ByVal imprimir As Boolean = False) As String
                Dim Delegacion As String = ModGlobal._ST.Core.Sistema.Empresa.Delegacion

                ' Any text that IsDate rejects, including the default empty string, is replaced by
                ' today's short date, so CDate below never receives an invalid value.
                If Not IsDate(sFecha) Then sFecha = Format(Now, "d")
                Dim Fecha As Date = CDate(sFecha)

                Dim Descuento As Double
                Dim CentroCoste As String = ""
                Dim CentroCoste2 As String = ""
                Dim CentroCoste3 As String = ""

                Dim VectorCampos() As Object
                ' One query returns the four header fields in the order listed, and the indexes 0
                ' to 3 below rely on that order. Nothing means an empty code, no matching row or a
                ' query error, and all of these stop the invoicing.
                VectorCampos = DimeValorCampos(codPedido, "DESCUENTO,CENTRO_COSTE,CENTRO_COSTE2,CENTRO_COSTE3")
                If VectorCampos Is Nothing Then
                    Throw New Exception("Documento no encontrado " & codPedido)
                End If
                Descuento = Extensiones.A_Double_O(VectorCampos(0))
                CentroCoste = VectorCampos(1).ToString
                CentroCoste2 = VectorCampos(2).ToString
                CentroCoste3 = VectorCampos(3).ToString

                Dim CentroCosteTercero As String = ""
                Dim CodAuxTercero As String = ""
                ' CentroCosteTercero, passed here, is tested further down to decide whether the
                ' payer type is looked up at all. An empty third-party code aborts before any
                ' invoice data is written.
                Dim CodTercero As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(codPedido, CodAuxTercero, CentroCosteTercero, "", "")
                If CodTercero = "" Then Throw New Exception("Cliente no encontrado en documento: " & codPedido)

                ' The checks run in this order: voided, then already invoiced, then closed. A note
                ' that is both voided and unclosed therefore reports the voided message.
                If EstaAnulado(codPedido, Nothing) Then Throw New Exception("No se puede facturar el documento " & codPedido & ". Está anulado.")

                If _ST.Core.Empresa.Docs.AlbV.EstaFacturado(codPedido, "") Then Throw New Exception("Ya estaba facturado el documento " & codPedido)

                If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(codPedido, Nothing, False, False, "", "", "", "") Then
                    If True Then
                        ' A note holding only containers produces no invoice whatever the user
                        ' answers. Yes also sets NoFacturable=1 on the note, and both answers
                        ' return "" instead of an invoice code.
                        If SoloTieneEnvases(codPedido) Then
                            Dim b As MsgBoxResult
                            b = MsgBox("El albarán " & codPedido & " no tiene líneas facturables. ¿Desea marcarlo como NO FACTURABLE para evitar generar facturas vacías?", MsgBoxStyle.YesNo)
                            If b = MsgBoxResult.Yes Then
                                If Actualizar(codPedido, New String() {"NoFacturable"}, New Object() {1}) Then
                                    Util.DarMensaje("OK: No facturable")
                                End If
                                Return ""
                            Else
                                Return ""
                            End If
                        End If
                    End If

                    Dim Divisa As String = DimeValorCampo(codPedido, "DIVISA")
                    Dim CambioEur As Double = Extensiones.A_Double(DimeValorCampo(codPedido, "CAMBIO_EUR"))

                    Dim Pagado As Boolean

                    Dim TipoPagador As String
                    ' With no cost centre the invoice is created unpaid. Otherwise the payer type
                    ' text is normalised: client or third-party values become "T" and unpaid,
                    ' while centre values become "C" and paid. Any other text clears the type and
                    ' leaves Pagado at its default False.
                    If CentroCosteTercero = "" Then
                        Pagado = False
                    Else
                        TipoPagador = ""
                        Dim TipoFac As TiposFacturacion.TiposFra
                        TipoFac = TiposFacturacion.DimeTipoFra(CodTercero, TipoPagador)
                        Select Case TipoPagador.ToUpper
                            Case "CLIENTE", "TERCERO", "T"
                                TipoPagador = "T"
                                Pagado = False
                            Case "CENTRO", "C"
                                TipoPagador = "C"
                                Pagado = True
                            Case Else
                                TipoPagador = ""
                        End Select
                    End If

                    ' The returned string is used as the new invoice's code from here on. An empty
                    ' result means no header exists, so the method throws before anything else
                    ' touches the invoice.
                    Dim codFra As String = Doc.Fra.GrabarCabecera(False, "F", Fecha, "", "", CodTercero, CentroCosteTercero, CodAuxTercero, _
                          Divisa, CambioEur, Pagado, "A", "", "", "", 0, "", False, "", "", "", _
                          Nothing, 0, False, False, "", False)
                    If codFra = "" Then
                        Throw New Exception("Error grabando cabecera al facturar albarán " & codPedido)
                    End If
                    ' Copies the header discount and the three cost centres read at the start onto
                    ' the new invoice.
                    Doc.Fra.FraV_AplicarDatosCabecera(codFra, Descuento, CentroCoste, CentroCoste2, CentroCoste3)

                    Dim GS_Gastos_Financieros As Double

                    ' These variables start empty and are passed into ImportarAlbV. Whatever they
                    ' hold after that call is written into the invoice header by the UPDATE below.
                    Dim PedidoODev2 As String = "" 'Si vuelve a generar NO SE CONTROLA
                    Dim CodAlbaran As String = ""
                    Dim CodCliente2 As String = ""
                    Dim cc2 As String = ""
                    Dim CodOferta As String = ""
                    Dim ObservacionFra As String = ""
                    Dim CodPedidoOri As String = ""
                    Dim ListaAlbaranesVacios As String = ""
                    Dim Descripcion As Boolean = Extensiones.A_Boolean(ModGlobal._ST.Core.ParametroConfiguracion("FraVDescripLin"))
                    ' FechaCierre is passed negated to the import, so switching on
                    ' FraVAlbFechaCierre turns that import argument off.
                    Dim FechaCierre As Boolean = Extensiones.A_Boolean(ModGlobal._ST.Core.ParametroConfiguracion("FraVAlbFechaCierre"))

                    ' Lines are imported one invoice line per note line. If the import fails, the
                    ' header created above is deleted before the exception, so no empty invoice is
                    ' left behind.
                    If Doc.Fra.ImportarAlbV(codFra, Fecha, codPedido, True, "", Divisa, Descuento, PedidoODev2, CodAlbaran, CodCliente2, cc2, CodOferta, "", _
                          GS_Gastos_Financieros, CodPedidoOri, ListaAlbaranesVacios, Doc.Fra.LineasAlb.UnaLineaPorLinea, Descripcion, True, Not FechaCierre, _
                          True, True, True, True, False, True) Then
                        Dim sSql As String

                        ' IMP_P_VERDE holds euros, so its _DIV column takes it divided by the invoice's
                        ' CAMBIO_EUR. The remaining SETs store the values held after the import.
                        sSql = "UPDATE " & TablaFraVCab & " SET " & _
                            "IMP_P_VERDE_DIV=IMP_P_VERDE/CAMBIO_EUR"
                        ' FormateaValor renders each value as a SQL literal suited to the column's
                        ' type in the invoice header table.
                        sSql &= ",REF_PEDIDO=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "REF_PEDIDO", PedidoODev2, True, True, Nothing, Nothing, 0)
                        sSql &= ",REF_ALBARAN=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "REF_ALBARAN", CodAlbaran, True, True, Nothing, Nothing, 0)
                        sSql &= ",NC_TERCERO=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "NC_TERCERO", CodCliente2, True, True, Nothing, Nothing, 0)
                        sSql &= ",NC_CENTRO=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "NC_CENTRO", cc2, True, True, Nothing, Nothing, 0)
                        sSql &= ",NC_SECCION=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "NC_SECCION", CodOferta, True, True, Nothing, Nothing, 0)
                        sSql &= ",OBSERVACION=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "OBSERVACION", ObservacionFra, True, True, Nothing, Nothing, 0)
                        sSql &= ",COD_PEDIDO_ORI=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "COD_PEDIDO_ORI", CodPedidoOri, True, True, Nothing, Nothing, 0)
                        sSql &= ",ALBARAN_ORI=" & _Sesion.Db.Info.FormateaValor(TablaFraVCab, "ALBARAN_ORI", ListaAlbaranesVacios, True, True, Nothing, Nothing, 0)

                        ' Only the row of the invoice just created is updated.
                        sSql &= " WHERE COD_FACTURA=" & Extensiones.SQL_EntreComillas(codFra, "'")

                        _Sesion.Db.EjecutarSql(sSql, False)

                        ' Pending collections are refreshed, and printing happens, only when the
                        ' recalculation succeeds. The invoice code is returned even when Calcular
                        ' reports failure.
                        If Doc.Fra.Calcular(False, codFra, True) Then
                            Doc.Fra.ActualizarCobrosPtes(False, codFra, True)

                            If imprimir Then
                                ' The invoice is made definitive before it is printed, so the
                                ' printout is of the finalised document.
                                Doc.Fra.PasarADefinitiva(False, TablaFraVCab, codFra, Nothing, Nothing)
                                Doc.Fra.Imprimir(False, codFra, False)
                            End If
                        End If

                        Return codFra
                    Else
                        Doc.Fra.Borrar(False, codFra, True, True)
                        Throw New Exception("Error facturando albarán " & codPedido)
                    End If
                Else
                    Dim mot As String
                    mot = "No se puede facturar el documento " & codPedido & ". Está el pedido sin preparar."
                    Throw New Exception(mot)
                End If
            End Function

            ''' <summary>
            ''' Works out a commission for each line of the delivery note, writes it into the line's
            ''' EUR_REPARTO or EUR_AGENTE column, and returns the total. Tipo must be "REPARTIDOR"
            ''' or "AGENTE" because it is also spliced into the SQL as a column name. On an
            ''' exception the result is 0 and HayFallo is set to True.
            ''' </summary>
            Private Shared Function CalculaComision(ByVal CodPedido As String, ByVal Tercero As String, ByVal Centro As String, ByVal TipoTercero As String, ByVal CodPersonal As String, ByVal Tipo As String, Optional ByRef HayFallo As Boolean = False) As Double
                Try

                    Dim ForzarKgsAbsolutos As Boolean
                    Dim sTablaCom As String
                    Dim Campo As String

                    ' Tipo selects both the rule table and the line column that receives the
                    ' amount. Only the delivery-person type can force absolute kilos, and only
                    ' when ComRepartKgAbsolutos converts to a non-zero integer.
                    Select Case Tipo
                        Case "REPARTIDOR"
                            sTablaCom = "TB_COM_REPARTO"
                            Campo = "EUR_REPARTO"
                            If Extensiones.A_Integer(ModGlobal._ST.Core.ParametroConfiguracion("ComRepartKgAbsolutos")) <> 0 Then ForzarKgsAbsolutos = True
                        Case "AGENTE"
                            sTablaCom = "TB_COM_AGENTE"
                            Campo = "EUR_AGENTE"
                        Case Else
                            MsgBox("FALLO***")
                            HayFallo = True
                            Return 0
                    End Select
                    Dim sSQL As String
                    ' Lines are read in display order and then by line number. A note without
                    ' lines returns 0 and updates nothing.
                    sSQL = "SELECT SIGES_NMLINEA,COD_ARTICULO,KG_REAL,BASE_EUR FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "' ORDER BY Orden,SIGES_NMLINEA"
                    Dim dt As DataTable = _Sesion.Db.DataTable(sSQL)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return 0
                    Dim Total As Double
                    Dim EurKg As Double
                    Dim Kgs As Double
                    Dim EurVenta As Double
                    Dim PorcVenta As Double
                    Dim Importe As Double
                    Dim NumLin As Integer
                    Dim CodArticulo As String
                    Dim CodFamilia As String
                    Dim SSql2 As String

                    For Each R As DataRow In dt.Rows
                        NumLin = CInt(R(0))
                        CodArticulo = R(1).ToString
                        CodFamilia = _ST.Core.Empresa.Articulos.ValorCampo(CodArticulo, "FAMILIA").ToString
                        ' Each condition accepts either the exact value or the '*' wildcard, so
                        ' one rule can cover every agent, family, third party, centre or
                        ' third-party type.
                        SSql2 = "(" & Tipo & "='" & Replace(CodPersonal, "'", "''") & "' OR " & Tipo & "='*')"
                        SSql2 &= " AND (FAMILIA='*' OR FAMILIA='" & Replace(CodFamilia, "'", "''") & "')"
                        SSql2 &= " AND (COD_TERCERO='*' OR COD_TERCERO='" & Replace(Tercero, "'", "''") & "')"
                        SSql2 &= " AND (COD_CENTRO='*' OR COD_CENTRO='" & Replace(Centro, "'", "''") & "')"
                        SSql2 &= " AND (TIPO_TERCERO='*' OR TIPO_TERCERO='" & Replace(TipoTercero, "'", "''") & "')"
                        Dim sSqlCom As String
                        ' Sorting every matched column descending puts specific codes ahead of '*'
                        ' wherever '*' collates below them, and the first row returned is the rule
                        ' applied. The columns are ranked in the listed order, so a rule for agent
                        ' A1 with family '*' wins over a rule for agent '*' with family F1.
                        sSqlCom = "SELECT EUR_KG,PORC_VENTA FROM " & sTablaCom & " WHERE " & SSql2 & " ORDER BY " & Tipo & " DESC,COD_TERCERO DESC,COD_CENTRO DESC,TIPO_TERCERO DESC,FAMILIA DESC"
                        Dim v() As Object = _Sesion.Db.DimeValorCampos(sSqlCom)
                        ' A line with no matching rule stops the whole calculation and returns 0.
                        ' Lines already processed keep the amounts written to them in earlier
                        ' iterations.
                        If v Is Nothing Then
                            MsgBox("FALTA POR DEFINIR COMISION " & Tipo & " '" & CodPersonal & "' FAMILIA '" & CodFamilia & "'")
                            HayFallo = True
                            Return 0
                        End If
                        EurKg = _Sesion.Db.A_Double(v(0))
                        PorcVenta = _Sesion.Db.A_Double(v(1))
                        Kgs = _Sesion.Db.A_Double(R(2))
                        EurVenta = _Sesion.Db.A_Double(R(3))

                        ' The percentage is multiplied as stored. With EurKg 0.05, Kgs -200,
                        ' EurVenta 100 and PorcVenta 0.02, the normal formula gives -10 + 2 = -8,
                        ' while forcing absolute kilos gives 10 + 2 = 12.
                        If ForzarKgsAbsolutos Then
                            Importe = EurKg * (Math.Abs(Kgs)) + EurVenta * PorcVenta
                        Else
                            Importe = EurKg * Kgs + EurVenta * PorcVenta
                        End If

                        Total += Importe
                        ' Each line stores its unrounded amount, keyed by order code and line
                        ' number.
                        _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET " & Campo & "=" & _Sesion.Db.SQL.A_Numero(Importe) & _
                                         " WHERE COD_PEDIDO='" & Replace(CodPedido, "'", "''") & "' AND SIGES_NMLINEA=" & CStr(NumLin), False)
                    Next

                    ' Only the total is rounded, by formatting it with Gl_FormatoEur and
                    ' converting the text back to a number.
                    Return CDbl(Format(Total, Gl_FormatoEur))

                Catch ex As Exception
                    HayFallo = True
                    MostrarError(ex, "")
                End Try

            End Function

            ''' <summary>
            ''' Without a parent the form opens modally and is disposed once it closes. With a
            ''' parent it becomes a non-modal MDI child and stays open after this returns True. An
            ''' exception returns False.
            ''' </summary>
            Public Shared Function PantallaEtiquetasExpedicion(Optional ByRef Padre As System.Windows.Forms.Form = Nothing) As Boolean
                Try

                    Dim Formulario As New FExpeSalaEti

                    If Padre Is Nothing Then
                        Formulario.ShowDialog()
                        Formulario.Dispose()
                    Else
                        Formulario.MdiParent = Padre
                        Formulario.Show()
                    End If
                    Return True

                Catch ex As Exception
                    MostrarError(ex, "")
                    Exit Function
                End Try
            End Function
            ''' <summary>
            ''' Campo is spliced into the SQL as a column name. The result is True when the header
            ''' value is non-empty, or when the user types a value that is then saved. Cancelling,
            ''' empty input, a missing row, a failed update, an empty Campo or an exception all give
            ''' False.
            ''' </summary>
            Public Shared Function ComprobarCampoTieneValores(ByVal CodPedido As String, ByVal Campo As String, ByVal PreguntarValorSiNoTiene As Boolean, Optional ByVal InfoPedido As String = "") As Boolean
                Try

                    If Campo <> "" Then
                        Dim sSql As String
                        sSql = "SELECT " & Campo & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                        Dim vDatos() As Object
                        vDatos = _Sesion.Db.DimeValorCampos(sSql)
                        If vDatos Is Nothing Then
                            MsgBox("No encontrado pedido: " & CodPedido & " " & Campo)
                            Return False
                        End If

                        If vDatos(0).ToString = "" Then
                            If PreguntarValorSiNoTiene Then
                                If InfoPedido = "" Then InfoPedido = "PEDIDO:" & CodPedido
                                Dim ValorCampo As String
                                ' The prompt shows the field name and InfoPedido, which defaults
                                ' to the order code when the caller gives none.
                                ValorCampo = InputBox("Introduzca valor para el campo " & Campo & vbCrLf & InfoPedido, "", "", -1, -1)
                                If ValorCampo <> "" Then
                                    If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET " & Campo & "=" & _Sesion.Db.SQL.PonComillas(ValorCampo) & _
                                                               " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), False) Then
                                        Return True
                                    Else
                                        MsgBox("Error actualizando")
                                        Return False
                                    End If
                                Else
                                    Return False
                                End If
                            Else
                                Return False
                            End If
                        Else
                            Return True
                        End If
                    End If

                Catch ex As Exception
                    MostrarError(ex, "")
                End Try

            End Function
            ''' <summary>
            ''' The combo is filled only while it is empty, so repeated calls do not duplicate
            ''' items. When PonerNull is set, the literal text "NULL" is appended after the database
            ''' values. Any exception gives False.
            ''' </summary>
            Public Shared Function RellenarComboTiposCheck(ByRef CoTipoCheck As ComboBox, Optional ByRef PonerNull As Boolean = False) As Boolean
                Try
                    If CoTipoCheck.Items.Count = 0 Then
                        Dim ss As String
                        ss = "SELECT TIPO_CHECK FROM TB_ALBV_TIPOS_CHECK ORDER BY TIPO_CHECK"
                        _Sesion.Db.Combo_Rellenar(ss, CoTipoCheck, 15, True)
                        If PonerNull Then CoTipoCheck.Items.Add("NULL")
                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
            End Function
            ''' <summary>
            ''' The closing date is cleared only for a closed note that is neither conformed nor
            ''' invoiced. An unclosed note returns False without a message, and so does a No answer
            ''' when Preguntar is set.
            ''' </summary>
            Public Shared Function QuitarFechaDeCierre(ByVal CodPedido As String, Optional ByVal Preguntar As Boolean = False) As Boolean
                Try
                    If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, Nothing, False, False, "", "", "", "") Then
                        If Not _ST.Core.Empresa.Docs.AlbV.EstaConformado(CodPedido, Nothing) AndAlso Not _ST.Core.Empresa.Docs.AlbV.EstaFacturado(CodPedido, "") Then
                            If Preguntar Then
                                If MsgBox("¿Desea quitar la fecha de cierre?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                            End If
                            Dim sSql As String
                            sSql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET FECHA_CIERRE=NULL WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                            If _Sesion.Db.EjecutarSql(sSql, False) Then
                                Return True
                            Else
                                MsgBox("Error actualizando")
                            End If
                        Else
                            MsgBox("El albarán " & CodPedido & " ya está conformado (o facturado) y no puede quitarse la fecha de cierre.")
                        End If
                    End If
                Catch ex As Exception
                    MostrarError(ex, "")
                End Try
            End Function
            ''' <summary>
            ''' Campos is a comma-separated column list placed directly in the SELECT, and the array
            ''' holds the values in that order. An empty code, a missing row or an error all return
            ''' Nothing.
            ''' </summary>
            Public Shared Function DimeValorCampos(ByVal CodPedido As String, ByVal Campos As String) As Object()
                Try
                    If CodPedido = "" Then Return Nothing
                    Dim sSql As String
                    sSql = "SELECT " & Campos & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim vDatos() As Object
                    vDatos = _Sesion.Db.DimeValorCampos(sSql)
                    If vDatos Is Nothing Then Return Nothing
                    Return vDatos
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return Nothing
                End Try
            End Function
            ''' <summary>
            ''' Returns a single header value as text. An empty code, a missing row, an error and a
            ''' genuinely empty value all yield "", so callers cannot tell these cases apart.
            ''' </summary>
            Public Shared Function DimeValorCampo(ByVal CodPedido As String, ByVal Campo As String) As String
                Try
                    If CodPedido = "" Then Return ""
                    Dim sSql As String
                    sSql = "SELECT " & Campo & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim vDatos() As Object
                    vDatos = _Sesion.Db.DimeValorCampos(sSql)
                    If vDatos Is Nothing Then Return ""
                    Return vDatos(0).ToString
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                End Try
            End Function

        End Class
#End Region

    End Class
End Namespace
