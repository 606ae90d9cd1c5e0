' Helpers for purchase delivery note lines: finding a line's purchase price and currency from its
' order, deleting a line and renumbering the rest, moving one received element between lines,
' opening the reorder and invoice screens, and printing an article summary label.
' EtiquetaResumenRecepcion fills an FListaMensajes list with text lines, and SacaEtiqueta turns
' those list items into label text and prints it. All data access goes through Sesion.Db. Most
' functions catch exceptions with MostrarError and then return the default False. Option Compare
' Text makes every = and <> between strings here ignore case, so a state of "p" matches "P".
Option Compare Text


Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Imports SL
Imports SL.Datos

Imports SW
Imports SW.Util

Imports StrExtensiones.Extensiones
Imports NorsaNia
Imports CalriRia.__Core.__Campos.__Tablas

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

#Region "Albaranes compra"

    '===============================================================================
    '       ALBARANES DE COMPRA
    '===============================================================================
    Partial Friend Class AlbC
        ''' <summary>
        ''' Dime precio compra con divisa
        ''' </summary>
        ''' <param name="PreguntarPrecioSiEsCero">Si no he encontrado ninguno, solicita tarifa y lo obtengo</param>
        ''' <returns>True si encontrado</returns>
        Public Shared Function DimePrecioDivisa(CodPedidoCompra As String, CodArticulo As String,
                                         PreguntarPrecioSiEsCero As Boolean,
                                         ByRef RespDivisa As String,
                                         ByRef RespPrecioCompDIV As Double,
                                         ByRef RespPrecioCompEUR As Double,
                                         ByRef RespPrecioCompPTS As Double,
                                         Optional ByRef RespCodTercero As String = "",
                                         Optional ByRef RespCodCentro As String = "",
                                         Optional ByRef RespTipoTercero As String = "",
                                         Optional EsBackUp As Boolean = False
                                         ) As Boolean

            ' Returns True whenever no exception occurs, whether or not a price was found. Results
            ' come back only through the ByRef outputs, and an exception gives False after
            ' MostrarError.
            Try
                Dim FechaPedido As String = ""
                Dim FechaEntrega As String = ""
                Dim NumLinea As Integer

                ' The currency is cleared so that the company currency fallback below applies when
                ' there is no order code or no header row.
                RespDivisa = ""

                '21 ene 2020 ___________ AlbCDivisaPtas ___________
                'si hay pedido de compra, busco la divisa 
                If CodPedidoCompra = "" = False Then
                    ' Reads the order header by code from the table that Tabla gives for "C" and
                    ' EsBackUp. It supplies the currency, the third party fields and the two dates
                    ' used later for the tariff lookup.
                    Dim sSql As String = "SELECT DIVISA,COD_TERCERO,TIPO_TERCERO,COD_CENTRO,FECHA_PEDIDO,FECHA_ENTREGA FROM " & Tabla("C", EsBackUp) & " WITH(NOLOCK) WHERE COD_PEDIDO=" & CodPedidoCompra.SQL_EntreComillas()
                    Dim vR = Sesion.Db.DimeValorCampos(sSql)
                    If Not vR Is Nothing Then
                        RespDivisa = vR(0).ToString
                        RespCodTercero = vR(1).ToString
                        RespCodCentro = vR(2).ToString
                        RespTipoTercero = vR(3).ToString
                        ' The dates are kept as short-date strings ("d") and stay empty when the
                        ' column is not a date.
                        If IsDate(vR(4)) Then FechaPedido = Format(vR(4), "d")
                        If IsDate(vR(5)) Then FechaEntrega = Format(vR(5), "d")
                    End If

                    ' The prices are reset only when an order code is given. With no order they
                    ' keep the values the caller passed in, so the zero check below depends on
                    ' them.
                    RespPrecioCompDIV = 0
                    RespPrecioCompPTS = 0
                    RespPrecioCompEUR = 0

                    ' Looks up the order line for the article. NumLinea stays 0 when nothing
                    ' matches, and that later stops the write-back.
                    sSql = "SELECT PRECIO_DIV,NUM_LINEA,PRECIO_PTS,PRECIO_EUR FROM " & Tabla("L", EsBackUp) & " WITH(NOLOCK) WHERE COD_PEDIDO=" & CodPedidoCompra.SQL_EntreComillas() &
                        " AND COD_ARTICULO=" & CodArticulo.SQL_EntreComillas()
                    vR = Sesion.Db.DimeValorCampos(sSql)
                    If Not vR Is Nothing Then
                        RespPrecioCompDIV = Sesion.Db.A_Double(vR(0))
                        NumLinea = Sesion.Db.A_Integer(vR(1))
                        RespPrecioCompPTS = Sesion.Db.A_Double(vR(2))
                        RespPrecioCompEUR = Sesion.Db.A_Double(vR(3))
                    End If
                End If
                ' With no currency found, the company currency is used.
                If RespDivisa = "" Then RespDivisa = ST.Core.Empresa.Moneda

                ' The prompt and write-back happen only when the currency price is still 0 and the
                ' caller asked for it.
                If RespPrecioCompDIV = 0 Then
                    If PreguntarPrecioSiEsCero Then
                        ' A tariff of "" or "-" means none applies, so the proposed price stays 0
                        ' and the user types it in.
                        Dim Tarifa_CentroCompra As String = ST.Core.Empresa.Tarifas.DimeTarifa(True, RespTipoTercero, RespCodTercero, RespCodCentro)
                        If Tarifa_CentroCompra <> "" And Tarifa_CentroCompra <> "-" Then
                            ' DimeFechaCalculo picks the pricing date from the delivery and order
                            ' dates read above, so both may be empty.
                            Dim FechaCalculo As String = ST.Core.Empresa.Tarifas.DimeFechaCalculo(True, FechaEntrega, FechaPedido)
                            'Recupero el precio que pueda tener la mercancia. Un margen vale anual vale.
                            RespPrecioCompDIV = ST.Core.Empresa.Tarifas.DimePrecio(True, Tarifa_CentroCompra, CodArticulo, 0, 0, RespDivisa, FechaCalculo)
                        End If
                        ' The default cursor is restored before the modal input box so the user
                        ' isn't left with a busy cursor.
                        System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
                        Dim strPrecio As String = Format(RespPrecioCompDIV)
                        ' Only an accepted input box replaces the price. The edited text is
                        ' converted implicitly to Double, so text that can't convert throws and
                        ' ends in the Catch, which returns False.
                        If StrInputBox("Precio de compra (" & RespDivisa & ")", strPrecio, True) Then
                            RespPrecioCompDIV = strPrecio
                        End If
                        ' The PTS output is recomputed from the currency and the price that was
                        ' finally chosen.
                        RespPrecioCompPTS = ST.Core.Sistema.Monedas.DimeValorPTS(RespDivisa, RespPrecioCompDIV, RespPrecioCompEUR)
                        ' The new prices are stored only when a matching line exists and the price
                        ' is positive. For example, if the user enters 0, nothing is written. When
                        ' the UPDATE reports zero rows, the user is told which line failed.
                        If NumLinea > 0 Then
                            If RespPrecioCompDIV > 0 Then
                                If Sesion.Db.EjecutarSql("UPDATE " & Tabla("L", EsBackUp) & " SET PRECIO_DIV=" & Sesion.Db.SQL.A_Numero(RespPrecioCompDIV) &
                                         ",PRECIO_PTS=" & Sesion.Db.SQL.A_Numero(RespPrecioCompPTS) &
                                         ",PRECIO_EUR=" & Sesion.Db.SQL.A_Numero(RespPrecioCompEUR) &
                                         " WHERE COD_PEDIDO=" & CodPedidoCompra.SQL_EntreComillas() & " AND NUM_LINEA=" & NumLinea) = 0 Then
                                    DarMensaje("No pude actualizar el precio de la línea " & NumLinea)
                                End If
                            End If
                        End If
                    End If
                End If
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function


        ''' <summary>
        ''' Borra la línea indicada
        ''' </summary>
        ''' <remarks>Pide confirmación. Si hay elementos , los borra</remarks>
        Public Shared Function BorrarLinea(CodPedido As String, Linea As Integer, Optional NoPreguntar As Boolean = False) As Boolean
            ' Any path that does not reach the successful delete returns False, including a guard
            ' failure, a refusal, a wrong state or a delete that removed no row.
            Try
                If Linea <= 0 Or CodPedido = "" Then Return False
                Dim Estado As String = ST.Core.Empresa.Docs.AlbC.DimeEstado(CodPedido)
                ' Deleting is allowed only while the document is provisional ("P") or has no
                ' state.
                If Estado = "P" Or Estado = "" Then
                    If Not NoPreguntar Then
                        ' NoPreguntar lets callers skip the confirmation dialog.
                        If MsgBox("¿Está seguro de que desea borrar la línea " & Linea & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                    End If
                    Dim sSQL As String = "UPDATE ELEM_RECEPCION SET LINPEDIDOCOMPRA=0 WHERE CodPedidoCompra=" & Sesion.Db.SQL.PonComillas(CodPedido) & " AND LINPEDIDOCOMPRA=" & Linea
                    Dim Correcto As Integer = Sesion.Db.EjecutarSql(sSQL)
                    ' EjecutarSql's result is used as a Boolean, so a delete that matched no row
                    ' skips the renumbering.
                    sSQL = "DELETE FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedido) & " AND NUM_LINEA=" & Linea
                    If Sesion.Db.EjecutarSql(sSQL) Then
                        'Renumero
                        sSQL = "UPDATE TB_ALBC_LIN SET NUM_LINEA=NUM_LINEA-1 WHERE COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedido) & " AND NUM_LINEA>" & Linea
                        Correcto = Sesion.Db.EjecutarSql(sSQL)
                        sSQL = "UPDATE ELEM_RECEPCION SET LINPEDIDOCOMPRA=LINPEDIDOCOMPRA-1 WHERE CodPedidoCompra=" & Sesion.Db.SQL.PonComillas(CodPedido) & " AND LINPEDIDOCOMPRA>" & Linea
                        Sesion.Db.EjecutarSql(sSQL)
                        Return True
                    End If
                Else
                    MsgBox("El estado debe ser provisional")
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Mueve el elemento a la línea correção
        ''' </summary>
        Public Shared Function CambiarLineaElemento(CodPedido As String, Id As String, LineaDestino As Integer) As Boolean
            ' Moves one element's units and net kilos from the line it is on to LineaDestino and
            ' relinks the element, all in one transaction. Returns True only on success, or when
            ' origin and destination are the same line.
            Try
                If LineaDestino <= 0 Then Return False
                ' The origin line is read from the element itself. A 0 or unreadable value falls
                ' to the "not correctly assigned" message.
                Dim LineaOrigen As Integer = Elemento.DimeDato(Id, "LinPedidoCompra", "").ToString().A_Integer
                If LineaOrigen > 0 Then
                    ' Moving to the same line changes nothing and counts as success.
                    If LineaOrigen = LineaDestino Then Return True
                    ' These filters are reused by both the SELECTs and the UPDATEs, so reads and
                    ' writes hit the same two rows.
                    Dim Filtro As String = "COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedido) & " AND NUM_LINEA=" & LineaOrigen
                    Dim Filtro2 As String = "COD_PEDIDO=" & Sesion.Db.SQL.PonComillas(CodPedido) & " AND NUM_LINEA=" & LineaDestino

                    Dim sSql As String = "SELECT UD_REAL,KG_REAL FROM TB_ALBC_LIN WHERE " & Filtro
                    Dim vR = Sesion.Db.DimeValorCampos(sSql)
                    ' Exit Function here returns False without touching any data.
                    If vR Is Nothing Then
                        MsgBox("Línea origen no encontrada " & LineaOrigen)
                        Exit Function
                    End If

                    Dim UdReal_Origen As Double = Sesion.Db.A_Double(vR(0))
                    Dim KgReal_Origen As Double = Sesion.Db.A_Double(vR(1))

                    sSql = "SELECT UD_REAL,KG_REAL,PRECIO_DIV FROM TB_ALBC_LIN WHERE " & Filtro2
                    vR = Sesion.Db.DimeValorCampos(sSql)
                    If vR Is Nothing Then
                        MsgBox("Línea destino no encontrada " & LineaDestino)
                        Exit Function
                    End If
                    Dim UdReal_Destino As Double = Sesion.Db.A_Double(vR(0))
                    Dim KgReal_Destino As Double = Sesion.Db.A_Double(vR(1))
                    Dim Precio_Destino As Double = Sesion.Db.A_Double(vR(2))

                    Dim ElemUdReal As Double
                    Dim ElemKgReal As Double

                    vR = Elemento.DimeDatos(Id, "TARA,PESO_BRUTO,NUM_BULTOS")
                    If vR Is Nothing Then
                        MsgBox("Elemento no encontrado " & Id)
                        Exit Function
                    End If
                    ' The element's net kilos are gross weight minus tare, and its units are its
                    ' NUM_BULTOS.
                    ElemKgReal = Sesion.Db.A_Double(vR(1)) - Sesion.Db.A_Double(vR(0))
                    ElemUdReal = Sesion.Db.A_Double(vR(2))

                    ' Units on the origin line are floored at 0, but kilos are not. For example,
                    ' an origin with 5 units and 20 kg, moving an element of 8 units and 22 kg, is
                    ' left with 0 units and -2 kg, while the destination gains 8 units and 22 kg.
                    UdReal_Origen = Math.Max(UdReal_Origen - ElemUdReal, 0)
                    UdReal_Destino += ElemUdReal

                    KgReal_Origen -= ElemKgReal
                    KgReal_Destino += ElemKgReal

                    ' All three updates share one transaction, so the two line totals and the
                    ' element's link change together or not at all.
                    Sesion.Db.Transaccion("B")
                    Dim MarcaError As Boolean
                    Try
                        sSql = "UPDATE TB_ALBC_LIN SET UD_REAL=" & Sesion.Db.SQL.A_Numero(UdReal_Origen) &
                            ",KG_REAL=" & Sesion.Db.SQL.A_Numero(KgReal_Origen) &
                            " WHERE " & Filtro
                        ' Each update must report affected rows. A zero result or an exception
                        ' sets MarcaError, which decides rollback or commit in Finally.
                        If Sesion.Db.EjecutarSql(sSql) Then
                            sSql = "UPDATE TB_ALBC_LIN SET UD_REAL=" & Sesion.Db.SQL.A_Numero(UdReal_Destino) &
                                ",KG_REAL=" & Sesion.Db.SQL.A_Numero(KgReal_Destino) &
                                " WHERE " & Filtro2
                            If Sesion.Db.EjecutarSql(sSql) Then
                                ' The element takes the destination line's PRECIO_DIV as its
                                ' PRECIO_COMPRA, so its cost follows the line it now belongs to.
                                sSql = "UPDATE ELEM_RECEPCION SET LinPedidoCompra=" & LineaDestino & ",PRECIO_COMPRA=" & Sesion.Db.SQL.A_Numero(Precio_Destino) &
                                    " WHERE ID=" & Sesion.Db.SQL.PonComillas(Id)
                                If Sesion.Db.EjecutarSql(sSql) Then
                                    ' Returning inside the Try still runs Finally, which commits
                                    ' because MarcaError is False.
                                    Return True
                                Else
                                    MsgBox("Error actualizando ID")
                                    MarcaError = True
                                End If
                            Else
                                MsgBox("Error actualizando")
                                MarcaError = True
                            End If
                        Else
                            MsgBox("Error actualizando")
                            MarcaError = True
                        End If
                    Catch ex As Exception
                        MostrarError(ex)
                        MarcaError = True
                    Finally
                        ' "R" rolls back after any failure above, and "C" commits otherwise.
                        If MarcaError Then
                            Sesion.Db.Transaccion("R")
                        Else
                            Sesion.Db.Transaccion("C")
                        End If
                    End Try
                Else
                    MsgBox("El elemento " & Id & " no tiene la línea correctamente asignada")
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try

        End Function

        ''' <summary>
        ''' Muestro la pantalla de Reordenar las líneas del documento
        ''' </summary>
        Public Shared Function PantallaReorganizar(CodPedido As String) As Boolean
            ' Opens the modal reorder form for the order. It returns True once the dialog closes,
            ' whatever was done there, and False for an empty code.
            Try
                If CodPedido <> "" Then
                    Using f As New FAlbCReorganizar
                    f.z_CodPedido = CodPedido
                    f.ShowDialog()
                    Return True
                    End Using
                End If
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Imprime un resumen agrupado por tipo para etiquetas ,de un pedido de compra
        ''' </summary>
        Public Shared Function EtiquetaResumenRecepcion(CodPedido As String) As Boolean
            ' Builds one text line per article from the received elements, shows them in a list
            ' window, then prints the label and offers a second copy. It returns False without
            ' showing anything when there are no elements or no header.
            Try
                Using F As New FListaMensajes
                ' Per article it counts elements, sums net weight (gross minus tare) and sums
                ' pieces. TIPO_PRECIO is grouped as well so each row knows which quantity to show.
                Dim sSql As String = "SELECT COUNT(EL.ID) UDS,EL.COD_ARTICULO,A.NOMBRE,SUM(EL.PESO_BRUTO-EL.TARA) AS NETO,SUM(EL.NUM_BULTOS) PIEZAS,A.TIPO_PRECIO"
                sSql &= " FROM ELEM_RECEPCION EL WITH(NOLOCK) JOIN ARTICULOS A WITH(NOLOCK) ON A.COD_ARTICULO=EL.COD_ARTICULO"
                sSql &= " WHERE "
                ' For a return, elements are matched by the sale order code, trimmed to its last
                ' 15 characters, with Destino 'Devolucion'. For example, a 20-character code keeps
                ' its final 15.
                If ST.Core.Empresa.Docs.AlbC.EsDevolucion(CodPedido) Then
                    Dim vCodPedido As String = CodPedido
                    If vCodPedido.Length > 15 Then vCodPedido = vCodPedido.Substring(vCodPedido.Length - 15)
                    sSql &= "EL.Cod_PEDIDO_VENTA=" & Sesion.Db.SQL.PonComillas(vCodPedido)
                    sSql &= " AND EL.Destino='Devolucion'"
                Else
                    ' A normal receipt matches elements by purchase order whose Origen is
                    ' 'Recepcion'.
                    sSql &= "EL.CodPedidoCompra=" & Sesion.Db.SQL.PonComillas(CodPedido)
                    sSql &= " AND EL.Origen='Recepcion'"
                End If

                sSql &= " GROUP BY EL.COD_ARTICULO,A.NOMBRE,A.TIPO_PRECIO ORDER BY EL.COD_ARTICULO"
                Dim Tabla As DataTable = Sesion.Db.DataTable(sSql)
                If Tabla Is Nothing Then Exit Function
                If Tabla.Rows.Count = 0 Then Exit Function
                ' Header values: vR(0) is the third party code, vR(1) its reference and vR(2) the
                ' observations printed as the last line.
                Dim vR = DimeValorCampos(CodPedido, "COD_TERCERO,REF_TERCERO,OBSERVACIONES")
                If vR Is Nothing Then Exit Function
                ' The visible reference is the last 8 characters of the order code with "~" shown
                ' as "-". A code shorter than 8 characters throws and ends in MostrarError.
                Dim AlbNumRef As String = CodPedido.Substring(CodPedido.Length - 8)
                AlbNumRef = AlbNumRef.Replace("~", "-")
                F.NuevaLinea("  ALB:" & vR(1).ToString & " - N.Ref:" & AlbNumRef)
                F.NuevaLinea("  " & Format(ST.Core.DimeFecha, "d") & "-" & vR(0).ToString & "-" & ST.Core.Empresa.Terceros.DimeNombre(vR(0).ToString))
                F.NuevaLinea("  Usuario: " & ST.Usuario)
                For Each dr As DataRow In Tabla.Rows
                    Dim vNombre As String = dr(2).ToString
                    ' TipoPrecio 1 prints the summed pieces with "UD". Any other value prints the
                    ' net weight in ST.Core.FormatoPeso with "KG".
                    Dim TipoPrecio As Integer = Sesion.Db.A_Integer(dr(5)) 'Si es 1 es vendido por unidad
                    Dim Linea As String = AlbNumRef
                    'Lo que lleva cada línea. ¿Bonito?
                    Linea = STR_PonEspacios(Format(Sesion.Db.A_Double(dr(0)), ""), 3, True, False) & "-" 'Unidades
                    If TipoPrecio = 1 Then
                        Linea &= STR_PonEspacios(Format(Sesion.Db.A_Double(dr(4)), ""), 9, True, False) & " UD" 'Piezas
                    Else
                        Linea &= STR_PonEspacios(Format(Sesion.Db.A_Double(dr(3)), ST.Core.FormatoPeso), 9, True, False) & " KG" 'Peso neto
                    End If
                    Linea &= " -(" & dr(1).ToString & ") " & vNombre ' Código y nombre de artículo.
                    F.NuevaLinea(Linea)
                Next
                'Recupero el anual agricultor
                Dim Anual As String = vR(2).ToString
                F.NuevaLinea("  " & Anual)

                ' Printing starts only after the user closes the list window.
                F.ShowDialog()
                SacaEtiqueta(CodPedido, F)
                ' A second copy is built again from the same list items.
                If MsgBox("¿Más etiquetas?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    SacaEtiqueta(CodPedido, F)
                End If
                Return True
                End Using
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        Private Shared Function SacaEtiqueta(codPedido As String, FLog As FListaMensajes) As Boolean
            ' Without an AlbCEtiResumenCab format, the label is built as raw printer commands.
            ' With one, a template is filled, using ##LINEAS## for the block, ##I## for the line
            ' number and ##LINEA## for the text.
            Try
                Dim strEtiqueta As String = ""
                '16-01-25 La estructura de una etiqueta es muy limitada y el int16 da 32000 así que abarco todo el rango
                Dim NumLinMax As Integer = ST.Core.ParametroConfiguracion("AlbCEtiResumenNumLin").A_Integer
                ' NumLinMax unset or 0 becomes 100000, which in practice means the template path
                ' never splits into partial labels.
                If NumLinMax = 0 Then NumLinMax = 100000
                Dim AlbCEtiResumenCab As String = ST.Core.ParametroConfiguracion("AlbCEtiResumenCab")
                If AlbCEtiResumenCab = "" Then
                    Dim CRLF As String = vbCr & vbLf
                    'Las etiquetas de TSC
                    Dim NCarMax As Integer = ST.Core.ParametroConfiguracion("EtiResNCaracteresMax").A_Integer
                    ' Each printed line is fitted by AjustaLongitud to NCarMax characters, which
                    ' is 40 when not configured.
                    If NCarMax = 0 Then NCarMax = 40
                    Dim TipoEtiqueta As Integer = 2
                    If TipoEtiqueta = 0 Then
                        Dim H As Integer = 100
                        strEtiqueta = "<2>L" & CRLF
                        strEtiqueta &= "D11" & CRLF
                        'Meto las etiquetas que quepan
                        Dim NLineas As Integer = FLog.Lista.Items.Count
                        For i = 0 To NLineas
                            Dim Linea As String = FLog.Lista.Items(i).ToString
                            If NCarMax > 0 Then Linea = Linea.AjustaLongitud(NCarMax)
                            strEtiqueta &= "1211" & "0000" & Format(H, "000") & "0020" & Linea & CRLF
                            H -= 15
                        Next
                        strEtiqueta &= "E" & CRLF
                    ElseIf TipoEtiqueta = 2 Then
                        'Etiquetas de TEPRO
                        Dim NumLineas As Integer = ST.Core.ParametroConfiguracion("EtiResumenNumLineas").A_Integer
                        If NumLineas = 0 Then NumLineas = 12
                        Dim H0 As Integer = ST.Core.ParametroConfiguracion("EtiResumenHInicial").A_Integer
                        Dim H As Integer
                        If H0 = 0 Then
                            H = 345
                        Else
                            H = H0
                        End If
                        ' Chr(34) is the double quote that wraps text arguments in these commands.
                        Dim Apos As String = Chr(34)
                        strEtiqueta = "KILL " & Apos & "LPT" & Apos & CRLF
                        strEtiqueta &= "FT " & Apos & "SW030RSN" & Apos & CRLF
                        Dim IContador As Integer = 0
                        For i = 0 To FLog.Lista.Items.Count - 1
                            IContador += 1
                            If IContador >= NumLineas Then
                                H = If(H0 = 0, 345, H0)
                                strEtiqueta &= "PF" & CRLF
                                IContador = 1
                            End If
                            Dim strLinea As String = FLog.Lista.Items(i).ToString.Trim
                            If NCarMax > 0 Then strLinea = strLinea.AjustaLongitud(NCarMax)
                            strEtiqueta &= "PP 60," & Format(H, "") & ": PT " & Apos & strLinea & Apos & CRLF
                            H -= 30
                        Next
                        ' The closing "PF" prints the last, possibly partial, label.
                        strEtiqueta &= "PF" & CRLF
                    End If
                Else

                    ' DimeFormatoEtiqueta returns the template for the configured name.
                    ' ReemplazarCamposEntreTexto then fills it with the order's header fields from
                    ' DimeDataRow.
                    Dim strCodEtiquetaCab As String = ST.Core.Utilidades.Etiquetado.DimeFormatoEtiqueta(AlbCEtiResumenCab)
                    If strCodEtiquetaCab <> "" Then
                        Dim dr = DimeDataRow(codPedido)
                        ReemplazarCamposEntreTexto(strCodEtiquetaCab, dr)
                    End If
                    Dim FormatoLinea As String = ST.Core.ParametroConfiguracion("AlbCEtiResumenLin")
                    Dim Lineas As String = ""
                    Dim Contador = 0
                    For i = 0 To FLog.Lista.Items.Count - 1
                        ' Contador numbers the lines within the current label, not across the
                        ' whole list.
                        Dim FL As String = FormatoLinea.Replace("##I##", (Contador + 1).ToString)
                        FL = FL.Replace("##LINEA##", FLog.Lista.Items(i).ToString.Trim)
                        Lineas &= FL & vbCrLf
                        Contador += 1
                        ' Splitting example with NumLinMax 10 and 25 items. After item 10 a
                        ' "..Sigue.." line is added and that label prints. The next one starts
                        ' with a "..Continuacion.." line at counter 1, so it takes items 11 to 19.
                        ' The last label holds items 20 to 25 and is printed below.
                        If Contador >= NumLinMax Then
                            'Saco un parcial
                            If i < FLog.Lista.Items.Count - 1 Then
                                Lineas &= FormatoLinea.Replace("##I##", (Contador + 1).ToString).Replace("##LINEA##", "..Sigue..") & vbCrLf
                                Dim EtiquetaParcial As String = strCodEtiquetaCab.Replace("##LINEAS##", Lineas)
                                ST.Core.Utilidades.Etiquetado.ImprimeEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Albaranes_Compra_Salida, EtiquetaParcial)
                                SW.Util.DarMensaje("Etiqueta parcial!!")
                                ' After each partial label, a message appears and the code pauses
                                ' two seconds before building the next one.
                                SL.Sistema.Pausa(2000)
                                'Abro etiqueta nueva
                                Contador = 0
                                Lineas = FormatoLinea.Replace("##I##", (Contador + 1).ToString).Replace("##LINEA##", "..Continuacion..") & vbCrLf
                                Contador = 1
                            End If
                        End If
                    Next

                    strEtiqueta = strCodEtiquetaCab.Replace("##LINEAS##", Lineas)
                End If
                ' Every path ends here, printing the command text or the final template label as
                ' an Albaranes_Compra_Salida label.
                ST.Core.Utilidades.Etiquetado.ImprimeEtiqueta(CalriRia.__Core.__Utilidades.__Etiquetado.TiposEtiqueta.Albaranes_Compra_Salida, strEtiqueta)
                Return True
            Catch ex As Exception
                MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Muestra la factura de un documento sin más
        ''' </summary>
        ''' <param name="codPedido">Código de pedido</param>
        ''' <param name="frmPadre">Formulario que lanza la operación</param>
        ''' <returns>True si ok</returns>
        Public Shared Function MostrarFactura(codPedido As String, Optional frmPadre As System.Windows.Forms.Form = Nothing) As Boolean
            ' The invoice opens only for a document in state "F" with a COD_FRA value. The result
            ' of PantallaEditar is returned, and every other case shows a message and returns
            ' False.
            Try
                If ST.Core.Empresa.Docs.AlbC.DimeEstado(codPedido) = "F" Then
                    Dim NumFra As String = DimeValorCampo(codPedido, "COD_FRA")
                    If NumFra = "" Then
                        MsgBox("El documento " & codPedido & " no está asociado a ninguna factura")
                    Else
                        Return Fra.PantallaEditar(frmPadre, True, NumFra)
                    End If
                Else
                    MsgBox("El documento '" & codPedido & "' no está facturado")
                End If
                Return False
            Catch ex As Exception
                MostrarError(ex)
                Return False
            End Try
        End Function


    End Class

#End Region


End Class
End Namespace
