' Maintains the lines of sales delivery documents, each identified by COD_PEDIDO plus
' SIGES_NMLINEA, on top of the __Maestro base. Incrementar looks up a line for an article with
' AlbV.DimeLinea. It creates the line through AlbV.GrabarLinea or hands off to IncrementarLinea.
' IncrementarLinea adds signed units, kilos and pieces with one UPDATE, books box and pallet
' articles by calling Incrementar again, logs the change, can warn about excess, and recomputes
' amount and taxes. Deletion runs through Borrar_C, which can renumber the later lines, and
' BorrarLineas deletes from the highest line down. SqlLineasPedidoOriginal only builds query text
' comparing a document with its original order.
Imports NorsaNia
Imports StrExtensiones
Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __LineasAlbV
                Inherits __Maestro
                Public Sub New(core_ As __Core, tabla_ As String)
                    ' The key list passed to the base names the same two columns that every method
                    ' here uses in its WHERE clause to pin a single line.
                    MyBase.New(core_.Conexion, "LineasAlbV", Crear_DD(tabla_, "L", "", "COD_PEDIDO,SIGES_NMLINEA", "", "", "", "", "", "", "", "", True, 0), "Línea de doc de venta")

                    ' Kept after the base is built because every method reaches document tables,
                    ' articles, settings, log and user through it.
                    _core = core_
                End Sub

                ''' <summary>
                ''' Returns the value of Campo for one line, taken as element 0 of the row. An empty
                ''' CodPedido returns Nothing without querying. A missing row also returns Nothing,
                ''' and so does any exception, after it is shown.
                ''' </summary>
                Public Function DimeValorCampoLinea(CodPedido As String, Linea As Integer, Campo As String) As Object
                    Try
                        If CodPedido = "" Then
                            Return Nothing
                        End If
                        ' Campo is pasted into the SELECT as raw text, so an expression or a
                        ' column list works too, but only its first value is returned.
                        Dim SQL As String = "SELECT " & Campo & " FROM " & _core.Empresa.Docs.TablaAlbVLin
                        SQL += " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido)
                        SQL += " AND SIGES_NMLINEA=" & Linea.ToString()
                        Dim Registro As Object() = _DB.DimeValorCampos(SQL)
                        If Registro Is Nothing Then Return Nothing

                        Return Registro(0)
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return Nothing
                    End Try

                End Function

                ''' <summary>
                ''' Books quantities for an article on a document. A nonzero Precio sets hayPrecio,
                ''' and both go to DimeLinea to choose the line. Returns True when the new line is
                ''' saved or the existing line is incremented, and False on any failure.
                ''' </summary>
                Public Function Incrementar(CodPedido As String, CodArticulo As String, logistica As __Logistica, Optional desasignar As Boolean = False, Optional Unidades As Decimal = 0, Optional UdsPiezas As Integer = 0, Optional incrementarUnPalet As Boolean = False _
                                         , Optional Lote As String = "", Optional ByRef Precio As Double = 0) As Boolean
                    Try
                        Dim hayPrecio As Boolean = False
                        If Precio <> 0 Then
                            hayPrecio = True
                        End If
                        Dim Linea As Integer = _core.Empresa.Docs.AlbV.DimeLinea(CodPedido, CodArticulo, Precio, hayPrecio)

                        ' Zero from DimeLinea means no line matched, so a new line is written with
                        ' the quantities as its first values.
                        If Linea = 0 Then
                            ' Neto stays 0 when logistica is Nothing, which is the case when
                            ' IncrementarLinea books box and pallet articles here.
                            Dim Neto As Decimal
                            If Not logistica Is Nothing Then
                                Neto = logistica.PesoNeto
                            End If
                            ' For example, desasignar with Unidades 5 and PesoNeto 12.5 writes the
                            ' new line with -5 units and -12.5 kg.
                            If desasignar Then
                                Unidades = -Unidades
                                Neto = -Neto
                            End If

                            ' The same units and weight pair is passed in three positions of
                            ' GrabarLinea, and Lote goes last.
                            If _core.Empresa.Docs.AlbV.GrabarLinea(CodPedido, Nothing, CodArticulo, "", "", "", "", Unidades, Neto, Precio, Unidades, Neto, Unidades, Neto, "", "", "", False, 0, "", Lote) Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            ' Unidades is not negated on this path because IncrementarLinea
                            ' applies the desasignar sign itself, so the sign is applied only
                            ' once.
                            Return IncrementarLinea(CodPedido, Linea, logistica, desasignar, Unidades, UdsPiezas, Lote, incrementarUnPalet)
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Adds quantities to an existing line. respUds receives the signed units actually
                ''' added. infoLog is prefixed to the log entry. The method returns True only when
                ''' the main UPDATE succeeds.
                ''' </summary>
                Public Function IncrementarLinea(CodPedido As String, Linea As Integer, logistica As __Logistica, Optional desasignar As Boolean = False, Optional unidades As Decimal = 0, Optional UdsPiezas As Integer = 0 _
                                            , Optional Lote As String = "", Optional incrementarUnPalet As Boolean = False, Optional ByRef respUds As Decimal = Nothing _
                                            , Optional cantidadBarquetas As Integer = 0, Optional infoLog As String = "") As Boolean
                    Try
                        Dim sql As String
                        Dim SQLLote As String = ""
                        ' LOTE is only overwritten when a lot is given, so a blank Lote leaves the
                        ' stored lot alone.
                        If Lote <> "" Then SQLLote = ",LOTE=" & _DB.SQL.PonComillas(Lote)

                        If Linea = 0 Then
                            MsgBox("NO SE HA SELECCIONADO LA LÍNEA DEL ALBARAN")
                            Return False
                        End If
                        Dim CodArticulo As String
                        ' DimeCodArticulo throws when the line does not exist, which lands in the
                        ' Catch, shows the error and returns False. The empty check covers a line
                        ' stored with a blank article.
                        CodArticulo = DimeCodArticulo(CodPedido, Linea)
                        If CodArticulo = "" Then
                            Return False
                        End If
                        Dim incrTotalUdsCalculadas As Boolean = False
                        Dim incrTotalKgsCalculadas As Boolean = False
                        ' The article flags are read before any quantity is touched, but they are
                        ' applied only after box and pallet booking, further below.
                        Dim Datos_An As Object() = _core.Empresa.Articulos.ValorCampos(CodArticulo, "CH_PIEZAS_COMO_UD,CH_PIEZAS_COMO_PESO")
                        Dim uds_cajas As Integer
                        Dim Neto As Decimal
                        If logistica Is Nothing Then
                            uds_cajas = 0
                            Neto = 0
                        Else
                            Neto = logistica.PesoNeto
                        End If
                        If Not logistica Is Nothing Then
                            ' The number of boxes depends on the register type. For PL it is the
                            ' units, or UdsPiezas when a tray count is given. For example, PL with
                            ' unidades 3, UdsPiezas 60 and cantidadBarquetas 10 gives 60. CJ
                            ' counts one box and every other type counts none.
                            Select Case logistica.TipoRegistro.ToString
                                Case __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PL.ToString
                                    uds_cajas = unidades
                                    If cantidadBarquetas <> 0 Then
                                        uds_cajas = UdsPiezas
                                    End If
                                Case __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ.ToString
                                    uds_cajas = 1
                                Case __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.PZ.ToString
                                    uds_cajas = 0
                                Case __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.BQ.ToString
                                    uds_cajas = 0
                                Case __Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CT.ToString
                                    uds_cajas = 0
                                Case Else
                                    uds_cajas = 0
                            End Select
                            ' A nonzero box count on the logistics record overrides whatever the
                            ' register type gave.
                            If logistica.NumeroCajas <> 0 Then
                                uds_cajas = logistica.NumeroCajas
                            End If
                        End If
                        ' Box and pallet articles are booked only when a box type is set and that
                        ' type has CalcularEnAlbVenta on.
                        If Not logistica Is Nothing AndAlso logistica.TipoCaja <> "" Then
                            Dim Datos As Object() = _core.Empresa.ProduccionTiposCaja.ValorCampos(logistica.TipoCaja, "CalcularEnAlbVenta,CodArticuloCaja,CodArticuloPalet")
                            If Not Datos Is Nothing AndAlso A_Boolean_O(Datos(0)) Then
                                Dim CodArticuloCaja As String = Datos(1).ToString()
                                If CodArticuloCaja <> "" Then
                                    ' The box article is booked with uds_cajas units and no
                                    ' weight, because logistica is Nothing. desasignar is passed
                                    ' through and uds_cajas is negated only further below, so the
                                    ' callee sets the sign.
                                    Incrementar(CodPedido, CodArticuloCaja, Nothing, desasignar, uds_cajas, 0, False, "")

                                End If
                                ' The pallet article starts as the box type's. A found pallet
                                ' type replaces it with its own article, or with the pallet
                                ' type code itself under EsMELVAVEL when that article is
                                ' empty. A found pallet type with CalcularEnAlbVenta off books
                                ' nothing. One pallet is booked per call.
                                If incrementarUnPalet Then
                                    Dim CodArticuloPalet As String = Datos(2).ToString()
                                    If logistica.TipoPalet <> "" Then
                                        Dim DatosArtPalet As Object() = _core.Empresa.ProduccionTiposPalet.ValorCampos(logistica.TipoPalet, "CalcularEnAlbVenta,CodArticulo")
                                        If DatosArtPalet IsNot Nothing Then
                                            CodArticuloPalet = DatosArtPalet(1).ToString()
                                            If CodArticuloPalet = "" Then
                                                If _core.Sistema.Empresa.EsMELVAVEL Then
                                                    CodArticuloPalet = logistica.TipoPalet
                                                End If
                                            End If
                                            If Not A_Boolean_O(DatosArtPalet(0)) Then
                                                CodArticuloPalet = ""
                                            End If
                                        End If
                                    End If
                                    If CodArticuloPalet <> "" Then
                                        ' desasignar travels with the call, so a removal books -1
                                        ' pallet on the pallet article's line.
                                        Incrementar(CodPedido, CodArticuloPalet, Nothing, desasignar, 1, 0, False)
                                    End If
                                End If
                            End If

                        End If
                        ' These flags replace units or weight with the piece count. This runs
                        ' after the box booking, so boxes were counted from the original units.
                        ' For example, unidades 4 and UdsPiezas 36 with CH_PIEZAS_COMO_UD become
                        ' 36 units.
                        If SL.__DB.__A_Boolean(Datos_An(0)) Then unidades = UdsPiezas
                        If SL.__DB.__A_Boolean(Datos_An(1)) Then Neto = UdsPiezas
                        ' Every quantity is flipped so the same additive UPDATE subtracts when
                        ' unassigning.
                        If desasignar = True Then
                            uds_cajas = -uds_cajas
                            cantidadBarquetas = -cantidadBarquetas
                            respUds = -respUds
                            unidades = -unidades
                            Neto = -Neto
                            UdsPiezas *= -1
                        End If
                        ' A tray count replaces the units after the sign flip, so unassigning 6
                        ' trays adds -6 units.
                        If cantidadBarquetas <> 0 Then
                            unidades = cantidadBarquetas
                        End If
                        Dim condicion As String
                        condicion = "COD_PEDIDO=" & SQL_EntreComillas(CodPedido) & " AND SIGES_NMLINEA=" & Linea
                        ' COALESCE lets a NULL column start from 0, and units and kilos are
                        ' rounded to 5 decimals. The weight is first formatted with FormatoPeso,
                        ' so it is cut to that precision before it is added. ID_PT is set to
                        ' 'VARIOS' on every increment.
                        sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET ID_PT='VARIOS',UD_REAL=ROUND(COALESCE(UD_REAL,0)+(" & _DB.SQL.A_Numero(unidades) & "),5)" & ",KG_REAL=ROUND(COALESCE(KG_REAL,0)+(" & _DB.SQL.A_Numero(Format(Neto, _core.FormatoPeso)) & "),5)" & ",TOTAL_PIEZAS=COALESCE(TOTAL_PIEZAS,0)+(" & _DB.SQL.A_Numero(UdsPiezas) & ")" & SQLLote
                        sql += " WHERE " & condicion
                        If _DB.EjecutarSql(sql) Then
                            ' The log entry records the final signed values, after the flags, the
                            ' sign flip and the tray override.
                            If infoLog <> "" Then infoLog += ", "
                            Dim info As String = infoLog & "Linea=" & Linea.ToString & ", CodArt=" & CodArticulo & ", Uds=" & unidades & ", Neto=" & Neto.ToString & ", UdsPiezas=" & UdsPiezas & ", IncrPalet=" & incrementarUnPalet.ToString & ", CantidadBarquetas=" & cantidadBarquetas
                            _core.Conexion.Log.Registrar("AlbV", CodPedido, "Expedicion", _core.Identificacion.Usuario.Codigo, info)

                            ' respUds is set only on success and holds the signed units just
                            ' added.
                            respUds = unidades

                            ' Gives a warning only, since the update is already done. NULLIF turns
                            ' a planned 0 into NULL, so units are checked first and kilos only
                            ' when no units were planned. For example, UDS 100 and UD_REAL 104
                            ' report -4.
                            If _core.ParametroConfiguracion("AlbVComprobarExceso").A_Boolean Then
                                sql = "SELECT NULLIF(UDS,0)-UD_REAL UD_PTE,NULLIF(PESO,0)-KG_REAL KG_PTE"
                                sql += " FROM " & _core.Empresa.Docs.TablaAlbVLin
                                sql += " WHERE " & condicion
                                Dim _DRPed As DataRow = _DB.DimeDataRow(sql)
                                If Not _DRPed Is Nothing Then
                                    If Not IsDBNull(_DRPed.Item(0)) Then
                                        Dim udPte As Double = _DB.A_Double(_DRPed.Item(0))
                                        If udPte < 0 Then
                                            MsgBox("SE HAN SUPERADO EN " & udPte.ToString & " UDS LAS PREVISTAS")
                                        End If
                                    Else
                                        If Not IsDBNull(_DRPed.Item(1)) Then
                                            Dim kgrPte As Double = _DB.A_Double(_DRPed.Item(1))
                                            If kgrPte < 0 Then
                                                MsgBox("SE HAN SUPERADO EN " & kgrPte.ToString & " KG LOS PREVISTOS")
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            ' Lines with TIPO_PRECIO 0 or NULL are priced by kilo. For example,
                            ' KG_REAL 20, PRECIO 1.5 and PORC_IVA 10 give IMPORTE 30 and CUOTA_IVA
                            ' 3.
                            sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET IMPORTE=KG_REAL*PRECIO,CUOTA_IVA=KG_REAL*PRECIO*PORC_IVA/100,CUOTA_RECARGO=KG_REAL*PRECIO*PORC_RECARGO/100 WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND SIGES_NMLINEA=" & Linea & " AND (TIPO_PRECIO=0 OR TIPO_PRECIO IS NULL)"
                            ' When no weight-priced row matched, the line is repriced by units if
                            ' TIPO_PRECIO is 1. Other price types are left untouched.
                            If _DB.EjecutarSql(sql) = 0 Then
                                sql = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET IMPORTE=UD_REAL*PRECIO,CUOTA_IVA=UD_REAL*PRECIO*PORC_IVA/100,CUOTA_RECARGO=UD_REAL*PRECIO*PORC_RECARGO/100 WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND SIGES_NMLINEA=" & Linea & " AND TIPO_PRECIO=1"
                                _DB.EjecutarSql(sql)
                            End If

                            Return True
                        Else
                            ' On failure the entry is logged with an error prefix and False is
                            ' returned. Box and pallet lines booked earlier in this call are not
                            ' reverted here.
                            If infoLog <> "" Then infoLog += ", "
                            Dim info As String = "**** ERROR REGISTRANDO:" & infoLog & "Linea=" & Linea.ToString & ", CodArt=" & CodArticulo & ", Uds=" & unidades & ", Neto=" & Neto.ToString & ", UdsPiezas=" & UdsPiezas & ", IncrPalet=" & incrementarUnPalet.ToString & ", CantidadBarquetas=" & cantidadBarquetas
                            _core.Conexion.Log.Registrar("AlbV", CodPedido, "Expedicion", _core.Identificacion.Usuario.Codigo, info)
                            MsgBox("Error grabando")

                            Return False
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Deletes every line of a document, from the highest number down, so renumbering
                ''' in Borrar_C never shifts a line that is still waiting to be deleted. A document
                ''' without lines returns True. A failed line does not stop the loop, but the result
                ''' is then False.
                ''' </summary>
                Public Function BorrarLineas(codPedido As String) As Boolean
                    Dim condicion As String = "COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                    Dim sql As String = "SELECT SIGES_NMLINEA From " & Tabla & " WHERE " & condicion & " ORDER BY SIGES_NMLINEA DESC"
                    Dim _dt As DataTable
                    _dt = _DB.DataTable(sql)
                    If _dt Is Nothing OrElse _dt.Rows.Count = 0 Then
                        Return True
                    End If
                    Dim renglonesBorrados As Integer = 0
                    Dim renglonesNoBorrados As Integer = 0

                    For Each dr As DataRow In _dt.Rows
                        If BorrarLinea(codPedido, _DB.A_Integer(dr(0))) Then
                            renglonesBorrados += 1
                        Else
                            renglonesNoBorrados += 1
                        End If
                    Next
                    If renglonesBorrados > 0 AndAlso renglonesNoBorrados = 0 Then
                        Return True
                    Else
                        Return False
                    End If

                End Function

                ''' <summary>
                ''' With AlbVRenumLinAlBorrar on, the matching rows are read before the base deletes
                ''' them. After a successful delete, each later line number is moved down by one,
                ''' both here and in ELEM_RECEPCION.LIN_PEDIDO. A condition matching nothing returns
                ''' True without calling the base delete.
                ''' </summary>
                Public Overrides Function Borrar_C(condicionUnica As String) As Boolean

                    If _core.ParametroConfiguracion("AlbVRenumLinAlBorrar").A_Boolean Then
                        Dim SQL As String = "SELECT COD_PEDIDO,SIGES_NMLINEA FROM " & _core.Empresa.Docs.TablaAlbVLin
                        SQL += " WHERE " & condicionUnica
                        SQL += " ORDER BY SIGES_NMLINEA DESC"
                        Dim _dt As DataTable = _DB.DataTable(SQL)
                        If Not _dt Is Nothing AndAlso _dt.Rows.Count > 0 Then
                            If MyBase.Borrar_C(condicionUnica) Then
                                If _core.ParametroConfiguracion("AlbVRenumLinAlBorrar").A_Boolean Then
                                    For Each dr As DataRow In _dt.Rows
                                        Dim cp As String = dr(0).ToString()
                                        Dim lin As Integer = _DB.A_Integer(dr(1))
                                        SQL = "UPDATE " & _core.Empresa.Docs.TablaAlbVLin & " SET"
                                        SQL += " SIGES_NMLINEA=SIGES_NMLINEA-1 "
                                        SQL += " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(cp)
                                        SQL += " AND SIGES_NMLINEA>" & lin
                                        _DB.EjecutarSql(SQL)

                                        SQL = "UPDATE ELEM_RECEPCION SET"
                                        SQL += " LIN_PEDIDO=LIN_PEDIDO-1 "
                                        SQL += " WHERE COD_PEDIDO_VENTA=" & _DB.SQL.PonComillas(cp)
                                        SQL += " AND LIN_PEDIDO>" & lin
                                        _DB.EjecutarSql(SQL)
                                    Next
                                End If
                                Return True
                            End If
                            ' The base delete failed, so no renumbering was done.
                            Return False
                        End If
                        Return True
                    Else
                        Return MyBase.Borrar_C(condicionUnica)
                    End If
                End Function
                ''' <summary>
                ''' Goes through Borrar_C so that single deletions also trigger renumbering when the
                ''' setting is on.
                ''' </summary>
                Public Function BorrarLinea(codPedido As String, Linea As Integer) As Boolean
                    Dim condicionUnica = "COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido) & " AND SIGES_NMLINEA=" & Linea
                    Return Borrar_C(condicionUnica)
                End Function

                ''' <summary>
                ''' Returns query text only. Documents belong to the family of their COD_PEDIDO_ORI,
                ''' or to their own code when that is blank. The detailed form lists every line of
                ''' every document in the family, ordered by line and then document.
                ''' </summary>
                Function SqlLineasPedidoOriginal(codPedido As String, Optional detallado As Boolean = False) As String
                    Dim SQL As String
                    Dim codPedidoOriginal As String = _core.Empresa.Docs.AlbV.ValorCampo_s(codPedido, "COD_PEDIDO_ORI")
                    If codPedidoOriginal = "" Then codPedidoOriginal = codPedido
                    If detallado Then
                        SQL = "Select L.SIGES_NMLINEA Linea, L.Cod_Articulo CodArticulo, L.Concepto, C.COD_PEDIDO, C.Fecha_Entrega FechaEntrega, C.FECHA_CIERRE FechaCierre, NULLIF(L.UD_INI, 0) UdPedido, NULLIF(L.KG_INI, 0) kgPedido"
                        SQL += ", NULLIF(L.UD_REAL, 0) UdAlbaran, NULLIF(L.KG_REAL, 0) kgAlbaran"
                        SQL += " FROM " & _core.Empresa.Docs.TablaAlbVCab & " C"
                        SQL += " JOIN " & _core.Empresa.Docs.TablaAlbVLin & " L On L.COD_PEDIDO=C.COD_PEDIDO"
                        SQL += " WHERE COALESCE(C.COD_PEDIDO_ORI, C.COD_PEDIDO) = " & _core.dbE.SQL.PonComillas(codPedidoOriginal)
                        SQL += " ORDER BY L.SIGES_NMLINEA,C.COD_PEDIDO"
                    Else
                        ' The CTE sums real units and kilos per line and article across the whole
                        ' family. The main query lists the original order's lines and left-joins
                        ' the current document's matching line. The CTE reads TB_PEDIDOS and
                        ' TB_ELEM_PEDIDO by name.
                        SQL = ""
                        SQL += "With ALB As (Select COALESCE(CA.COD_PEDIDO_ORI,CA.COD_PEDIDO) As COD_PEDIDO,LA.SIGES_NMLINEA,LA.COD_ARTICULO" & vbCrLf
                        SQL += "                   ,SUM(UD_REAL) As UdAlbaranes, SUM(KG_REAL) As KgAlbaranes" & vbCrLf
                        SQL += "             FROM TB_PEDIDOS CA With (NOLOCK) " & vbCrLf
                        SQL += "             JOIN TB_ELEM_PEDIDO LA With (NOLOCK)On LA.COD_PEDIDO=CA.COD_PEDIDO " & vbCrLf
                        SQL += "             WHERE COALESCE(CA.COD_PEDIDO_ORI,CA.COD_PEDIDO) = " & _core.dbE.SQL.PonComillas(codPedidoOriginal) & vbCrLf
                        SQL += "             GROUP BY COALESCE(CA.COD_PEDIDO_ORI,CA.COD_PEDIDO),LA.SIGES_NMLINEA,LA.COD_ARTICULO)" & vbCrLf
                        SQL += "Select LO.SIGES_NMLINEA Linea,LO.Cod_Articulo CodArticulo,LO.Concepto,NULLIF(LO.UD_INI,0) UdPedido,NULLIF(LO.KG_INI,0) kgPedido" & vbCrLf
                        SQL += "      ,NULLIF(L.UD_REAL,0) UdDocActual,NULLIF(L.KG_REAL,0) kgDocActual" & vbCrLf
                        SQL += "      ,ALB.UdAlbaranes" & vbCrLf
                        SQL += "      ,ALB.KgAlbaranes" & vbCrLf
                        ' When units are calculated, pending units follow the remaining weight.
                        ' For example, UDS 10, PESO 50 and KG_REAL 20 give 6. Otherwise pending
                        ' units are UD_INI minus the family total, so UD_INI 10 with 7 delivered
                        ' gives 3. kgFaltan mirrors this with the roles of units and kilos
                        ' swapped.
                        SQL += "      ,Case L.UdSonCalculadas When 1 Then L.UDS*(L.PESO-L.KG_REAL)/NULLIF(L.PESO,0) Else (NULLIF(LO.UD_INI,0)-ALB.UdAlbaranes) End UdFaltan" & vbCrLf
                        SQL += "      ,Case L.KgSonCalculados When 1 Then L.PESO*(L.UDS-L.UD_REAL)/NULLIF(L.UDS,0) Else (NULLIF(LO.KG_INI,0)- ALB.KgAlbaranes) End kgFaltan " & vbCrLf
                        SQL += "FROM " & _core.Empresa.Docs.TablaAlbVCab & " C" & vbCrLf
                        SQL += "JOIN " & _core.Empresa.Docs.TablaAlbVLin & " LO On LO.COD_PEDIDO=COALESCE(C.COD_PEDIDO_ORI,C.COD_PEDIDO)" & vbCrLf
                        SQL += "LEFT JOIN " & _core.Empresa.Docs.TablaAlbVLin & " L On L.COD_PEDIDO=C.COD_PEDIDO And LO.SIGES_NMLINEA=L.SIGES_NMLINEA And LO.COD_ARTICULO=L.COD_ARTICULO" & vbCrLf
                        ' ALB is matched on the current document's line and article, so its totals
                        ' come out NULL when that document has no matching line.
                        SQL += "LEFT JOIN ALB On ALB.COD_PEDIDO = COALESCE(C.COD_PEDIDO_ORI, C.COD_PEDIDO) And ALB.SIGES_NMLINEA = L.SIGES_NMLINEA And ALB.COD_ARTICULO = L.COD_ARTICULO" & vbCrLf
                        SQL += "WHERE C.COD_PEDIDO=" & _core.dbE.SQL.PonComillas(codPedido) & vbCrLf
                        SQL += "ORDER By LO.Orden,LO.SIGES_NMLINEA" & vbCrLf
                    End If
                    Return SQL
                End Function


                ''' <summary>
                ''' The key condition limits the update to one line of the document, and the write
                ''' is delegated to _DB.Actualizar.
                ''' </summary>
                Public Function ActualizarLinea(CodPedido As String, Linea As Integer, campos() As String, valores() As Object) As Boolean
                    Dim condicion As String = "COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " And SIGES_NMLINEA=" & Linea.ToString()
                    Return _DB.Actualizar(_core.Empresa.Docs.TablaAlbVLin, condicion, campos, valores)
                End Function

                ''' <summary>
                ''' Unlike DimeValorCampoLinea, a missing line raises an exception that carries the
                ''' line number and document code.
                ''' </summary>
                Public Function DimeCodArticulo(codPedido As String, linea As Integer) As String
                    Dim DR As DataRow = DatarowLinea(codPedido, linea, "COD_ARTICULO")
                    If DR Is Nothing Then
                        Throw New Exception("No existe la línea " & linea.ToString & " del pedido " & codPedido)
                    End If
                    Return DR(0).ToString()
                End Function
                ''' <summary>
                ''' Returns whatever DimeDataRow gives, and DimeCodArticulo treats Nothing as a
                ''' missing line.
                ''' </summary>
                Public Function DatarowLinea(codPedido As String, linea As Integer, campos As String) As DataRow
                    Dim SQL As String
                    SQL = "Select " & campos & " FROM " & Tabla
                    SQL += " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                    SQL += " And SIGES_NMLINEA=" & linea.ToString()
                    Return _DB.DimeDataRow(SQL)
                End Function
                ''' <summary>
                ''' Requires exactly one line for the article. Zero lines throw, and so do several,
                ''' with a message that carries the count.
                ''' </summary>
                Public Function DatarowLinea(codPedido As String, codArticulo As String, campos As String) As DataRow
                    Dim SQL As String
                    SQL = "Select " & campos & " FROM " & Tabla
                    SQL += " WHERE COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)
                    SQL += " And COD_ARTICULO=" & _DB.SQL.PonComillas(codArticulo)
                    Dim dt As DataTable = _DB.DataTable(SQL)
                    If dt.Rows.Count = 1 Then
                        Return dt.Rows(0)
                    ElseIf dt.Rows.Count = 0 Then
                        Throw New Exception("No existe la línea del artículo " & codArticulo & " del pedido " & codPedido)
                    Else
                        Throw New Exception("Existen " & dt.Rows.Count & " líneas del artículo " & codArticulo & " en el pedido " & codPedido)
                    End If
                End Function
            End Class
        End Class
    End Class
End Class
