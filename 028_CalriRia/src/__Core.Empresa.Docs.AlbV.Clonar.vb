' Copies and maintains sales documents kept in a header table and a line table named by
' `_core.Empresa.Docs`. Cloning reads one header row, writes a new header from it, and then copies
' each line in line-number order, optionally repricing from the customer's tariff, zeroing served
' quantities or negating quantities, before optional editing and printing. Modification reasons
' come from TB_ALB_MODIFICACION and are stamped on the header with the current user and time.
' Label printing prefers a configured report and otherwise fills a ZPL template. Packing-list
' assembly deletes a document's lines, rebuilds them from grouped ELEM_RECEPCION rows, and writes
' each new line number back onto those rows.
Imports StrConfig.Extensiones
Imports SL.BD
Imports SW.BD
Imports StrExtensiones.Extensiones

Partial Public Class __Core
  Partial Public Class __Empresa
    Partial Public Class __Docs
      Partial Public Class __AlbV
        Inherits NorsaNia.__Maestro

#Region "informes"
        ''' <summary>
        ''' Returns the new document code, or an empty string on cancel, a missing source or any
        ''' error. When sFechaEntrega is the "{Preguntar}" placeholder, the date the user picks is
        ''' written back through the ByRef parameter.
        ''' </summary>
        Public Function ClonarAlbV(ByVal CodPedido As String, Optional ByRef sFechaEntrega As String = "{Preguntar}", Optional ByVal PreguntarSiImprimo As Boolean = False, Optional ByVal FLog As SW.FListaMensajes = Nothing, Optional ForzarImprimir As Boolean = False,
        Optional MantenerPrecios As Boolean = False, Optional SoloLineasNoServidas As Boolean = False, Optional cambiarSigno As Boolean = False, Optional ByVal ClonarComoPedido As Boolean = True, Optional codPedidoDado As String = "") As String
          Try

            ' An empty code skips everything and reaches the final empty return.
            If CodPedido <> "" Then
              'la fecha la da el usuario. da igual que sea fija o no.
              If sFechaEntrega = "{Preguntar}" Then
                ' The placeholder is cleared so that it never reaches the calendar or the later
                ' IsDate test.
                sFechaEntrega = ""
                If Not SW.Util.MostrarCalendario(sFechaEntrega) Then
                  If FLog IsNot Nothing Then FLog.NuevaLinea("No se ha clonado el pedido " & CodPedido & " por no indicarse la fecha")
                  Return ""
                End If
                ' The tariff question is only asked when the date was asked. Answering No makes
                ' every line keep its original price.
                If MsgBox("¿Aplico la tarifa?" & vbNewLine & "Pulse 'No' para mantener los precios del original", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                  MantenerPrecios = True
                End If
              End If

              Dim Filtro As String = "COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
              Dim sSQL = "SELECT * FROM " & _core.Empresa.Docs.TablaAlbVCab & " WHERE " & Filtro
              Dim tXP As DataTable = _DB.DataTable(sSQL)
              ' Reports to the log when one is given, otherwise in a message box, never both.
              If tXP Is Nothing OrElse tXP.Rows.Count = 0 Then
                If FLog IsNot Nothing Then FLog.NuevaLinea("No encontrado pedido " & CodPedido) Else MsgBox("No encontrado " & CodPedido)
                Return ""
              End If
              ' Only the first matching header row is used.
              Dim oRow As DataRow = tXP.Rows(0)
              Dim CodTercero As String = oRow("COD_TERCERO").ToString
              Dim sCodCentro As String = oRow("COD_CENTRO").ToString
              Dim RegIva As String = oRow("RegIva").ToString
              Dim TipoTercero As String = oRow("TIPO_TERCERO").ToString
              Dim TipoAccion As String = oRow("TIPO_ACCION").ToString
              ' Precedence is the given date if it parses, then the original FECHA_ENTREGA, then
              ' Now after a warning. For example, an empty sFechaEntrega falls through to the
              ' original date.
              Dim FechaEntrega As DateTime
              If IsDate(sFechaEntrega) Then
                FechaEntrega = CDate(sFechaEntrega)
              Else
                If IsDate(oRow("FECHA_ENTREGA")) Then
                  FechaEntrega = CDate(oRow("FECHA_ENTREGA"))
                Else
                  MsgBox("Compruebe la fecha de entrega")
                  FechaEntrega = Now
                End If
              End If
              ' An empty action type is stored as "V" on the new header.
              If TipoAccion = "" Then TipoAccion = "V"
              ' The tariff is resolved once from the third party, centre and third-party type, and
              ' it is reused for every line.
              Dim sNombreTarifa = _core.Empresa.Tarifas.DimeTarifa(, TipoTercero, CodTercero, sCodCentro)
              ' The new header takes the current date from DimeFecha and copies the other fields
              ' from the source row. codPedidoDado is passed through, and an empty result means
              ' the header was not written.
              Dim sCodPedido As String = GrabarCabecera(TipoAccion, CodTercero, sCodCentro, _core.DimeFecha(), FechaEntrega, TipoTercero, oRow("DIVISA").ToString, RegIva _
                                                         , _DB.A_Integer(oRow("HORA_REPARTO")) _
                                                         , _DB.A_Boolean(oRow("TIPO_PEDIDO")) _
                                                         , oRow("OBSERVACIONES").ToString _
                                                         , oRow("TIPO").ToString _
                                                         , oRow("AGENTE").ToString _
                                                         , oRow("REPARTIDOR").ToString _
                                                         , _DB.A_Boolean(oRow("CH_IVA_INCLUIDO")) _
                                                         , oRow("REF_PED_CLIENTE").ToString,, codPedidoDado,,,,,,,,,,,,,,,, oRow("TIPO_CHECK").ToString _
                                                         )
              If sCodPedido <> "" Then
                Dim FiltroLin As String = Filtro
                ' Keeps only lines where both real units and real kilos are zero, meaning nothing
                ' has been served yet.
                If SoloLineasNoServidas Then FiltroLin &= " AND UD_REAL=0 AND KG_REAL=0"
                sSQL = "SELECT * FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE " & FiltroLin & " ORDER BY SIGES_NMLINEA"
                Dim tXL As DataTable = _DB.DataTable(sSQL)
                ' With no lines to copy, the new header is still kept and its code is returned.
                If tXL Is Nothing OrElse tXL.Rows.Count = 0 Then
                Else
                  Dim n% = 0
                  For Each oRowL As DataRow In tXL.Rows
                    n += 1
                    ' The original line number is carried into the new line, so numbering follows
                    ' the source document.
                    Dim nLin As Integer = A_Integer_O(oRowL("SIGES_NMLINEA"))
                    Dim CodArticulo As String = oRowL("COD_ARTICULO").ToString
                    Dim Concepto As String = oRowL("Concepto").ToString
                    Dim nUds As Double = _DB.A_Double(oRowL("UDS"))
                    Dim nPeso As Double = _DB.A_Double(oRowL("PESO"))
                    Dim nUdReal As Double = _DB.A_Double(oRowL("UD_REAL"))
                    Dim nKgReal As Double = _DB.A_Double(oRowL("KG_REAL"))
                    ' Served quantities are zeroed before the sign flip, so a copy made as an
                    ' order always starts unserved.
                    If ClonarComoPedido Then
                      nUdReal = 0
                      nKgReal = 0
                    End If
                    ' All four quantities are negated together. For example, 5 units and 2.5 kg
                    ' become -5 and -2.5.
                    If cambiarSigno Then
                      nUds = -nUds
                      nPeso = -nPeso
                      nUdReal = -nUdReal
                      nKgReal = -nKgReal
                    End If
                    Dim UdsSonCalculadas As Boolean = A_Boolean_O(oRowL("UdSonCalculadas"))
                    Dim KgsSoncalculados As Boolean = A_Boolean_O(oRowL("KgSonCalculados"))
                    Dim sEstado As String = oRowL("ESTADO").ToString
                    Dim Lote As String = ""
                    Dim nPrecio As Double
                    If MantenerPrecios Then
                      nPrecio = _DB.A_Double(oRowL("PRECIO"))
                    Else
                      ' The tariff date is derived from the delivery-date string and the original
                      ' order date, formatted as a short date, or empty when FECHA_PEDIDO is not a
                      ' date.
                      Dim sFechaPedidoOr As String = ""
                      If IsDate(oRow("FECHA_PEDIDO")) Then sFechaPedidoOr = Format(oRow("FECHA_PEDIDO"), "d")
                      Dim sFechaCalc As String = _core.Empresa.Tarifas.DimeFechaCalculo(, sFechaEntrega, sFechaPedidoOr)
                      ' Absolute quantities are used so that a negated line is priced like its
                      ' positive counterpart. For example, -5 units is priced as 5 units.
                      nPrecio = _core.Empresa.Tarifas.DimePrecio(, sNombreTarifa, CodArticulo, Math.Abs(nUds), Math.Abs(nPeso), "", sFechaCalc,, sEstado, Lote, False)
                    End If
                    GrabarLineaPedido(sCodPedido, FechaEntrega, CodArticulo, CodTercero, sCodCentro, TipoTercero, nUds, nPeso, nPrecio, RegIva, nUdReal, nKgReal,,, "", oRowL("DESCRIPCION").ToString, Concepto, False, nLin)
                  Next
                End If
                If sCodPedido <> "" Then
                  ' The new document is opened for editing before the user is asked whether to
                  ' print it. ForzarImprimir alone prints without asking.
                  If PreguntarSiImprimo Then
                    WinPantallaEditarAlbV(sCodPedido)
                    If MsgBox("¿Imprimo el documento de pedido?" & vbCrLf & sCodPedido, vbYesNo) = vbYes Then ForzarImprimir = True
                  End If
                  If ForzarImprimir Then ImprimirPedido(sCodPedido)
                End If

                If FLog IsNot Nothing Then FLog.NuevaLinea("Clonado " & CodPedido & " -> " & sCodPedido)
                Return sCodPedido
              Else
                ' A header that could not be written is reported through the log or a message box,
                ' and the method falls through to return an empty string.
                If FLog IsNot Nothing Then FLog.NuevaLinea("Error grabando cabecera al clonar " & CodPedido) Else MsgBox("Error grabando cabecera al clonar " & CodPedido)
              End If
            End If
            Return ""
          Catch ex As Exception
            ' Anything written before the exception is not undone here.
            SW.Util.MostrarError(ex)
            Return ""
          End Try
        End Function
#End Region


#Region "Quitar MOTIVO"


        ''' <summary>
        ''' Stamps the reason code, the current user's code and the current time on the header. An
        ''' empty MotivoModif is still written, which clears the reason.
        ''' </summary>
        Public Function MotivoModificacion_Grabar(ByVal CodPedido As String, Optional ByVal MotivoModif As String = "") As Boolean
          Try

            If CodPedido = "" Then Return False
            Dim sSQL As String = "UPDATE " & _core.Empresa.Docs.TablaAlbVCab & " SET COD_MODIFICACION=" & _DB.SQL.PonComillas(MotivoModif)
            sSQL &= ",MODIFICADO_POR=" & _DB.SQL.PonComillas(_core.Identificacion.Usuario.Codigo)
            sSQL &= ",FECHA_MODIF=" & _DB.SQL.A_Fecha(Now)
            sSQL &= " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
            Dim nRes As Integer = _DB.EjecutarSql(sSQL)
            ' The affected-row count converts to Boolean, so any non-zero count returns True and
            ' zero returns False.
            If nRes Then Return True
            Return False
          Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
          End Try
        End Function
        ''' <summary>
        ''' Lists every reason sorted by code. Whatever the selection screen returns, including an
        ''' empty string, is saved at once when a document code is given, and it is also returned.
        ''' </summary>
        Public Function MotivoModificacion_Seleccionar(Optional ByVal CodPedido As String = "") As String
          Try


            Dim sSQL As String = "SELECT CODIGO,DESCRIPCION FROM TB_ALB_MODIFICACION ORDER BY CODIGO"
            Dim tEst As DataTable = _DB.DataTable(sSQL)
            Dim sRes As String = SW.__DB.__WPantalla_Seleccion(tEst, "Seleccione motivo de modificación")
            If CodPedido <> "" Then MotivoModificacion_Grabar(CodPedido, sRes)
            Return sRes

          Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
          End Try
        End Function

        ''' <summary>
        ''' Looks up one reason description by code, and returns an empty string on error.
        ''' </summary>
        Public Function MotivoModificacion_Descripcion(ByVal Codigo As String) As String
          Try
            Dim sSQL As String = "SELECT DESCRIPCION FROM TB_ALB_MODIFICACION"
            sSQL &= " WHERE CODIGO=" & _DB.SQL.PonComillas(Codigo)
            Return _DB.DimeValorCampo(sSQL)
          Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
          End Try
        End Function

        ''' <summary>
        ''' Returns True only when a label was actually printed. Every failure path returns False
        ''' after a message.
        ''' </summary>
        Public Function SacarEtiquetaCliente(ByVal CodigoPedido As String) As Boolean
          Try
            If CodigoPedido = "" Then
              MsgBox("No se ha indicado el código de pedido")
              Return False
            End If

            ' A configured report format takes precedence. When it is set, the report is printed
            ' filtered on C.COD_PEDIDO, and the ZPL route is never tried even if the report fails.
            Dim sFmt As String = _core.ParametroConfiguracion("AlbVFmtEtiqueta")
            If sFmt <> "" Then
              If _core.Herramientas.StrInformes.ImprimirInforme(sFmt, "C.COD_PEDIDO=" & CodigoPedido.SQL_EntreComillas) Then
                SW.Util.DarMensaje("OK")
                Return True
              End If
              Return False
            End If

            ' When a default third-party label name exists, the template is chosen under the
            ' Expedicion type. Zpl4 is checked afterwards to see whether a template was obtained.
            Dim sEtiqueta As String = _core.Utilidades.Etiquetado.EtiquetaPorDefecto(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Tercero)
            Dim Zpl4 As String = ""
            If sEtiqueta <> "" Then
              _core.Utilidades.Etiquetado.SeleccionaEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Expedicion, sEtiqueta, Zpl4)
            Else
              ' Without a default label name, the template is read from the file that
              ' DimeArchivoETI_obsoleto returns.
              Dim sArchivo As String = _core.Utilidades.Etiquetado.DimeArchivoETI_obsoleto(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Expedicion)
              If sArchivo <> "" Then
                Zpl4 = _core.Utilidades.Etiquetado.LeerEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Expedicion, sArchivo)
              End If
            End If
            If Zpl4 = "" Then
              MsgBox("Defina la etiqueta en la configuración")
              Return False
            End If

            ' The template's variables are replaced with this document's data, and the result is
            ' printed under the Tercero label type.
            Zpl4 = _core.Utilidades.Etiquetado.ReemplazarVariablesAlbV(Zpl4, CodigoPedido)
            If _core.Utilidades.Etiquetado.ImprimeEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Tercero, Zpl4) Then
              SW.Util.DarMensaje("ETIQUETA OK")
              Return True
            End If
            Return False
          Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
          Finally
            ' Restores the default cursor on every exit path, including returns and errors.
            Cursor.Current = Cursors.Default
          End Try
        End Function

        ''' <summary>
        ''' Replaces a document's lines with the grouped packing-list contents. It returns False on
        ''' refusal, cancellation, an empty packing list or an error.
        ''' </summary>
        Public Function MontarSegunPacking(codPedido As String) As Boolean
          Try
            ' A closed document is refused before anything is changed.
            If _core.Empresa.Docs.AlbV.EstaCerrado(codPedido) Then
              MsgBox("El albarán ya estaba preparado y cerrado")
              Return False
            End If
            If MsgBox("¿Está seguro de que desea sustituir las líneas actuales por las del packing-list?",
                      MsgBoxStyle.YesNo) = MsgBoxResult.No Then
              SW.Util.DarMensaje("Cancelado")
              Return False
            End If
            ' Rows are grouped by article and sale price, and the columns are later read by
            ' position, so the SELECT order matters. For example, two rows of one article at 1.2
            ' with 3 and 4 packages become a single line of 7 packages.
            Dim sqlPakin = "SELECT COD_ARTICULO,PrecioVenta,SUM(NUM_BULTOS),SUM(CANTIDADDESTINO)"
            sqlPakin &= " FROM ELEM_RECEPCION"
            sqlPakin &= " WHERE COD_PEDIDO_VENTA=" & _DB.SQL.PonComillas(codPedido)
            sqlPakin &= " GROUP BY COD_ARTICULO,PrecioVenta"
            Dim tPakin As DataTable = _DB.DataTable(sqlPakin)
            If tPakin Is Nothing OrElse tPakin.Rows.Count = 0 Then
              MsgBox("NO HAY PACKING-LIST")
              Return False
            End If

            Dim Driver As String = ""
            Dim Puerto As String = ""
            ' The third party, Driver and Puerto come from the document header and are passed to
            ' every new line.
            Dim sCodTercero = DimeTercero(codPedido, Driver, Puerto)
            Dim FechaEntrega As DateTime = DimeFechaEntrega(codPedido)
            Dim RegIva As String = ValorCampo_s(codPedido, "RegIva")


            ' Lines are deleted only after the packing list is known to be non-empty, so a missing
            ' packing list leaves the document untouched.
            Lineas.BorrarLineas(codPedido)

            ' n numbers the new lines from 1 upward. It is both the line number passed to
            ' GrabarLinea and the value written back to ELEM_RECEPCION.
            Dim n = 0
            For Each oRow As DataRow In tPakin.Rows
              n += 1
              Dim sCodArticulo As String = oRow(0).ToString
              Dim nPrecio As Double = _DB.A_Double(oRow(1))
              Dim nBultos As Decimal = _DB.A_Decimal(oRow(2))
              Dim nUds As Double = _DB.A_Double(oRow(3))
              ' Packages and units are each passed twice, in two quantity positions, and the line
              ' is marked "AGRUP".
              If _core.Empresa.Docs.AlbV.GrabarLinea(codPedido, FechaEntrega, sCodArticulo, sCodTercero, Puerto, Driver, RegIva, , , nPrecio, nBultos, nUds, nBultos, nUds, "AGRUP", "", "", False, n) Then
                'actualizo la linea
                Dim sSQL = "UPDATE ELEM_RECEPCION SET LIN_PEDIDO=" & n & " WHERE COD_PEDIDO_VENTA=" & _DB.SQL.PonComillas(codPedido)
                ' Prices are matched with a tolerance of 0.0001 rather than by equality, so that
                ' only the rows belonging to this article and price group receive the line number.
                sSQL &= " AND COD_ARTICULO=" & _DB.SQL.PonComillas(sCodArticulo)
                sSQL &= " AND ABS(PRECIOVENTA-" & _DB.SQL.A_Numero(nPrecio) & ")<0.0001"
                Dim nRg As Integer = _DB.EjecutarSql(sSQL)
                If nRg Then
                  'ok
                End If
              Else
                ' A failed line is reported, but the loop continues and the method still returns
                ' True.
                MsgBox("COMPRUEBE EL ALBARÁN. FALLO LINEA")
              End If
            Next
            Return True
          Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return False
          End Try
        End Function
#End Region

      End Class
    End Class
  End Class
End Class
