' Checks whether a sales delivery note already exists for a third party, centre, type and delivery
' date, and rebuilds the automatically generated lines of a note. Calculated lines (article codes
' starting with CLC) and fee lines (codes starting with TAS) are rebuilt the same way. Earlier
' generated lines are deleted, the remaining lines are recalculated with Lineas.RecalculaLineas,
' and quantities or amounts are summed from the line table. One of those sums is then chosen as
' the base, and a new line is written with GrabarLineaPedido. Each rebuild is switched on or off
' by a configuration parameter. Any exception is shown with Util.MostrarError and turned into a
' False result.
Imports StrExtensiones
Imports SW

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits NorsaNia.__Maestro


                ''' <summary>
                ''' Returns True and writes the first column of the first matching header row into
                ''' CodPedido by reference; returns False when nothing matches or an error occurs.
                ''' </summary>
                Public Function ExisteAlbV(ByVal CodTercero As String, ByVal CodCentro As String, ByVal TipoTercero As String, ByVal FechaEntrega As Date, Optional ByRef CodPedido As String = "") As Boolean
                    Try

                        Dim SQL = "SELECT COD_PEDIDO FROM " & _core.Empresa.Docs.TablaAlbVCab
                        SQL &= " WHERE COD_TERCERO=" & _DB.SQL.PonComillas(CodTercero)
                        ' An empty centre code stands for a header whose centre is NULL, which an
                        ' equality test would never match.
                        If CodCentro = "" Then
                            SQL &= " AND COD_CENTRO IS NULL"
                        Else
                            SQL &= " AND COD_CENTRO=" & _DB.SQL.PonComillas(CodCentro)
                        End If
                        SQL &= " AND TIPO_TERCERO=" & _DB.SQL.PonComillas(TipoTercero)
                        SQL &= " AND FECHA_ENTREGA=" & _DB.SQL.A_Fecha(FechaEntrega)

                        Dim Vals() As Object = _DB.DimeValorCampos(SQL)

                        ' Nothing here is treated as no matching note, so CodPedido keeps its
                        ' incoming value.
                        If Vals Is Nothing Then Return False
                        CodPedido = Vals(0).ToString

                        Return True

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function


                ''' <summary>
                ''' Builds one calculated line from a rule linked to the third party or centre,
                ''' using a percentage of the order's units, amount or kilograms.
                ''' </summary>
                Private Function AplicarLineasCalculadas(ByVal codPedido As String, Optional ByRef codTercero As String = "", Optional ByRef codCentro As String = "", Optional ByRef tipoTercero As String = "", Optional ByVal noDarMensajes As Boolean = False) As Boolean
                    Try

                        ' A parameter value of 0 disables the feature, and the method still
                        ' reports success.
                        If _core.ParametroConfiguracion("AlbVLineasCalculadas").A_Integer = 0 Then Return True

                        Dim filtro As String = "COD_PEDIDO=" & _DB.SQL.PonComillas(codPedido)

                        ' Old CLC lines are removed first so they are not counted in the sums
                        ' below and so reruns do not add duplicate lines.
                        Dim SQL = "DELETE FROM " & Lineas.Tabla & " WHERE COD_ARTICULO LIKE 'CLC%' AND " & filtro

                        _DB.EjecutarSql(SQL)


                        '/// RECALCULAMOS LINEAS
                        Lineas.RecalculaLineas(codPedido, 0,,,,,,, noDarMensajes)

                        ' When no third party is passed, it is looked up from the order with
                        ' DimeTercero.
                        If codTercero = "" Then codTercero = DimeTercero(codPedido, tipoTercero, codCentro)

                        ' The CodLineaCalc field names the rule row; a missing record or an empty
                        ' code means no calculated line, which still counts as success.
                        Dim vals() As Object = _core.Empresa.Centros.DimeDatosTerceroC(tipoTercero, codTercero, codCentro, , , "CodLineaCalc")
                        If vals Is Nothing Then Return True
                        Dim codLineaCalc As String = vals(0).ToString
                        If codLineaCalc = "" Then Return True

                        Dim Rw As DataRow = LineasCalculadas.DataRow(codLineaCalc)
                        If Rw Is Nothing Then Return True

                        Dim ArticuloCLC = Rw("ArticuloCLC").ToString
                        Dim porcCLC = _DB.A_Decimal(Rw("Porcentaje"))
                        Dim PrecioCLC = _DB.A_Double(Rw("Precio"))
                        Dim tipoCLC = Rw("Tipo").ToString

                        ' A rule without an article, or whose article has no name, is skipped
                        ' without error.
                        If ArticuloCLC = "" Then Return True
                        If _core.Empresa.Articulos.DimeNombre(ArticuloCLC) = "" Then Return True

                        Dim articulos As String = Rw("Articulos").ToString.Trim
                        Dim familias As String = Rw("Familias").ToString.Trim

                        SQL = "SELECT SUM(L.IMP_NETO),SUM(L.KG_REAL),SUM(L.UD_REAL) "
                        SQL &= " FROM " & _core.Empresa.Docs.TablaAlbVLin & " AS L "

                        ' The article and family joins are added only when a family filter exists,
                        ' because only that filter uses alias F.
                        If familias <> "" Then
                            SQL &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                            SQL &= " LEFT JOIN TB_FAMILIAS F ON F.CODIGO=A.FAMILIA"
                        End If

                        SQL &= " WHERE L." & filtro

                        ' DimeFiltroSucesivo appends the article and family restrictions to the
                        ' WHERE clause.
                        If articulos <> "" Then SQL &= _DB.SQL.DimeFiltroSucesivo("L", "COD_ARTICULO", articulos)
                        If familias <> "" Then SQL &= _DB.SQL.DimeFiltroSucesivo("F", "CODIGO", familias)

                        Dim Row As DataRow = _DB.DimeDataRow(SQL)

                        If Row Is Nothing Then Return True

                        Dim BaseCalculo As Double

                        Select Case tipoCLC.ToUpper
                            Case "UD", "UDS", "UNIDADES", "U"
                                BaseCalculo = _DB.A_Double(Row(2))
                            Case "IMPORTE", "I", "IMP"
                                BaseCalculo = _DB.A_Double(Row(0))
                            Case Else
                                '/// KG
                                BaseCalculo = _DB.A_Double(Row(1))
                        End Select

                        ' For example, 250 kg with Porcentaje 2 gives (250 × 2) / 100 = 5, which
                        ' becomes the quantity of the new line.
                        BaseCalculo = (BaseCalculo * porcCLC) / 100

                        Dim fechaEntrega = _core.Empresa.Docs.AlbV.DimeFechaEntrega(codPedido)
                        Dim Cta = ValorCampo_s(codPedido, "RegIva", False)

                        ' The base is passed in all three quantity positions, with the rule's
                        ' price. The confirmation message appears only when a line was written and
                        ' messages are allowed.
                        If GrabarLineaPedido(codPedido, fechaEntrega, ArticuloCLC, codTercero, codCentro, tipoTercero, BaseCalculo, 0, PrecioCLC, Cta, BaseCalculo, 0, BaseCalculo, 0, "LinCalc") > 0 Then
                            If noDarMensajes = False Then Util.DarMensaje("OK calc " & ArticuloCLC)
                        End If

                        Return True

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Rebuilds the fee lines of an order. There is one line per fee article linked
                ''' from the order's articles, with its quantity taken from units, net amount or
                ''' kilograms.
                ''' </summary>
                Public Function AplicarTasas(ByVal CodPedido As String, Optional ByRef CodTercero As String = "", Optional ByRef CodCentro As String = "", Optional ByRef TipoTercero As String = "", Optional ByVal NoDarMensajes As Boolean = False, Optional ByVal ForzarBorrarAntesTasasExistentes As Boolean = False) As Boolean

                    Try

                        Dim Previo As Boolean = False

                        ' A forced run deletes every TAS line, and Previo records this so that the
                        ' later selective delete is skipped.
                        If ForzarBorrarAntesTasasExistentes = True Then
                            _DB.EjecutarSql("DELETE FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_ARTICULO LIKE 'TAS%' AND COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido))
                            Previo = True
                        End If

                        ' This step runs before the AlbVAplicarTasas check, so it happens even
                        ' when fees are disabled.
                        AplicarTasasInterporc(CodPedido, CodTercero, CodCentro, TipoTercero)

                        If _core.ParametroConfiguracion("AlbVAplicarTasas").A_Integer = 0 Then Return True
                        Dim Tasas As Boolean

                        If CodTercero = "" Then CodTercero = DimeTercero(CodPedido, TipoTercero, CodCentro)

                        ' With no centre, the CH_APLICAR_TASAS flag is read from the third party;
                        ' otherwise it is read from the centre record resolved by
                        ' DimeCodigoCentro.
                        If CodCentro = "" Then
                            Tasas = _core.Empresa.Terceros.ValorCampo_bool(CodTercero, "CH_APLICAR_TASAS")
                        Else
                            Dim CodDestino = _core.Empresa.Centros.DimeCodigoCentro(TipoTercero, CodTercero, CodCentro)
                            Tasas = _core.Empresa.Centros.ValorCampo_bool(CodDestino, "CH_APLICAR_TASAS")
                        End If

                        If Tasas = False Then Return True

                        Dim ArtTasaInterporc As String

                        ' A non-forced run deletes TAS lines except those with the article from
                        ' AlbVArtTasaInterporc. The code's single quotes are doubled so it works
                        ' as an SQL literal.
                        If Previo = False Then
                            ArtTasaInterporc = _core.ParametroConfiguracion("AlbVArtTasaInterporc")
                            _DB.EjecutarSql("DELETE FROM " & _core.Empresa.Docs.TablaAlbVLin & " WHERE COD_ARTICULO LIKE 'TAS%' AND COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND COD_ARTICULO<>'" & Replace(ArtTasaInterporc, "'", "''") & "'")
                        End If

                        '/// RECALCULAMOS LINEAS
                        _core.Empresa.Docs.AlbV.Lineas.RecalculaLineas(CodPedido, 0,,,,,,, NoDarMensajes)

                        Dim SQL As String
                        ' Groups the order lines by each article's ARTIC_TASA, leaving out
                        ' articles without one. Columns: 0 fee article, 1 net amount, 2 kilograms,
                        ' 3 units.
                        SQL = "SELECT A.ARTIC_TASA,SUM(L.IMP_NETO),SUM(L.KG_REAL),SUM(L.UD_REAL) "
                        SQL &= "FROM " & _core.Empresa.Docs.TablaAlbVLin & " AS L,ARTICULOS AS A "
                        SQL &= "WHERE L.COD_PEDIDO=" & _DB.SQL.PonComillas(CodPedido) & " AND L.COD_ARTICULO=A.COD_ARTICULO AND A.ARTIC_TASA IS NOT NULL "
                        SQL &= "GROUP BY A.ARTIC_TASA ORDER BY A.ARTIC_TASA"

                        Dim DTTasas As Data.DataTable
                        DTTasas = _DB.DataTable(SQL)

                        If DTTasas Is Nothing OrElse DTTasas.Rows.Count = 0 Then Return True

                        For Each Rw As DataRow In DTTasas.Rows
                            Dim CodArticulo As String = Rw(0).ToString

                            SQL = "SELECT NOMBRE,PORC_TASA,TIPO_PRECIO"
                            SQL &= " FROM ARTICULOS"
                            SQL &= " WHERE COD_ARTICULO=" & _DB.SQL.PonComillas(CodArticulo)

                            ' Reads the fee article's PORC_TASA (used as price) and TIPO_PRECIO; a
                            ' group whose fee article is not found is skipped.
                            Dim vals() As Object = _DB.DimeValorCampos(SQL)
                            If vals Is Nothing Then Continue For

                            Dim TipoPrecio = _DB.A_Integer(vals(2))

                            Dim BaseCalculo As Double
                            ' When TIPO_PRECIO is 1, units are used if the code contains "UD" or
                            ' AlbVTasasUdComoKg is nonzero, otherwise the net amount; any other
                            ' value uses kilograms. For example, code "TASUD1" with type 1 takes
                            ' the units sum.
                            If TipoPrecio = 1 Then
                                If InStr(CodArticulo, "UD") > 0 OrElse _core.ParametroConfiguracion("AlbVTasasUdComoKg").A_Integer <> 0 Then
                                    '/// VAMOS POR UD
                                    BaseCalculo = _DB.A_Double(Rw(3))
                                Else
                                    BaseCalculo = _DB.A_Double(Rw(1))
                                End If
                            Else
                                BaseCalculo = _DB.A_Double(Rw(2))
                            End If

                            ' The delivery date and the RegIva field are read again for each fee
                            ' group.
                            Dim fechaEntrega = _core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)
                            Dim Cta = ValorCampo_s(CodPedido, "RegIva", False)

                            ' The base goes into all three quantity positions, priced at
                            ' PORC_TASA. For example, 300 kg with PORC_TASA 0.05 gives a quantity
                            ' of 300 at 0.05.
                            If GrabarLineaPedido(CodPedido, fechaEntrega, CodArticulo, CodTercero, CodCentro, TipoTercero, BaseCalculo, , _DB.A_Double(vals(1)), Cta, BaseCalculo, , BaseCalculo, , "VARIOS", "TASAS") > 0 Then
                                If NoDarMensajes = False Then Util.DarMensaje("OK TASA " & CodArticulo)
                            End If

                        Next

                        ' Success is reported even if GrabarLineaPedido wrote no line for some
                        ' group.
                        Return True

                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try

                End Function

            End Class

        End Class

    End Class

End Class
