' Loads the packing list of a sales order into a grid. It builds one SELECT over the
' production-elements table, joined to ARTICULOS for article names and filtered by order code and
' optionally one order line, then passes it to the grid manager. Failures show a message and
' return False.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout
Imports DevExpress.XtraTreeList
Imports StrControles
Imports ZalsaNia
Imports StrDibal.VisorDibal
Imports DorraLor
Imports StrLib
Imports NorsaNia
Imports NorsaNia.__Maestro
Imports SL

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Docs
            Partial Public Class __AlbV
                Inherits __Maestro

                ''' <summary>
                ''' Returns the result of grid.RellenaLista, or False for an empty code or an
                ''' exception; a linea of 0 or less means all lines.
                ''' </summary>
                Public Function RellenaPackingList(grid As XtraGridManager, codPedido As String, Optional ByVal linea As Integer = 0) As Boolean
                    Try
                        ' An empty code prompts the user and skips the query.
                        If codPedido = "" Then
                            SW.Util.DarMensaje("¿Código de pedido?")
                            RellenaPackingList = False
                            Exit Function
                        End If
                        ' PesoNeto is Peso_Bruto minus Tara, and Importe is price times
                        ' destination quantity, e.g. 12.5 * 4 = 50. The LEFT JOIN keeps rows with
                        ' no matching article, leaving Nombre null.
                        Dim sql As String = "SELECT P.Id,P.Cod_Corto,P.COD_PALET SSCC,P.TipoRegistro,P.Cod_Articulo CodArticulo,A.Nombre,P.Estado,P.Fecha_Prod FechaProd,P.Fecha_Cad Caducidad,P.Peso_Bruto-P.Tara AS PesoNeto,P.NumPalets,P.NumCajas,P.NumUnidades,P.Lote,P.Lote2,P.Lin_Pedido LineaDoc,P.CantidadDestino Cantidad,P.PrecioVenta Precio,P.PrecioVenta*P.CantidadDestino Importe,P.Fecha_Matanza FechaMatanza,P.Orden OrdenMatanza,P.Crotal,P.Pais_ORIGEN PaisOrigen,P.Pais_Crianza PaisCrianza,P.Pais_Despiece PaisDespiece,P.pais_sacrificio PaisSacrificio,P.NRS_Matadero,P.NRS_Despiece,P.Peso_bruto PesoBruto,P.Tara,P.TaraPalets,P.TaraCajas,P.TaraUnidades,P.COD_UBICACION Ubicacion,P.ParteOrigen,P.CodCaja SSCC_Caja,P.MatVId,P.MatVLinea,P.FechaCrea,P.UsuCrea,P.LineaProduccion,P.OpOrigen,P.OtOrigen,P.TipoTrOri,P.ProcesoOri FROM " + _core.Empresa.ProduccionElementos.Tabla + " P LEFT JOIN ARTICULOS A ON P.COD_ARTICULO=A.COD_ARTICULO WHERE P.COD_PEDIDO_VENTA=" + _core.dbE.SQL.PonComillas(codPedido)
                        ' For example, linea = 3 appends " AND P.LIN_pedido=3".
                        If linea > 0 Then sql += " AND P.LIN_pedido=" + linea.ToString
                        RellenaPackingList = grid.RellenaLista(sql)
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        RellenaPackingList = False
                    End Try
                End Function

            End Class

        End Class

    End Class


End Class
