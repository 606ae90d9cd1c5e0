' Helpers for invoice headers, each building SQL text and running it through _Sesion.Db, and each
' showing problems with MsgBox or Util.MostrarError instead of throwing. One sets a header
' discount on the table that DimeTablas picks. One attaches closed AlbC rows of the invoice's
' COD_TERCERO through AlbC.FacturaAlbaranProve. One recomputes a sales invoice's pending amount,
' and one writes its discount and cost centres. The methods share no state and need no call order.
Imports StrTrazabilidad
Imports StrControles
Imports DorraLor
Imports StrExtensiones

Imports SL.Datos

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

#Region "Facturas"

    Partial Friend Class Fra

        Public Shared Function AplicarDescuento(ByVal EsCompra As Boolean, ByVal CodFra As String, ByVal PorcDescuentoCab As Double) As Boolean
            Try
                Dim CabDoc As String = ""
                Dim Det As String = ""
                Dim IdCabDoc As String = ""
                Dim IdDet As String = ""
                ' DimeTablas fills the four ByRef strings from EsCompra; only CabDoc is used here.
                DimeTablas(EsCompra, CabDoc, Det, IdCabDoc, IdDet)

                Dim Sql As String
                Sql = "UPDATE " & CabDoc & " SET P_DESC1=" & _Sesion.Db.SQL.A_Numero(PorcDescuentoCab) & " WHERE COD_FACTURA=" & _Sesion.Db.SQL.PonComillas(CodFra)
                ' A nonzero result from EjecutarSql counts as success. Zero, for example when no
                ' row has this COD_FACTURA, shows a message and falls through to the default
                ' False, as an exception does.
                If _Sesion.Db.EjecutarSql(Sql) <> 0 Then
                    Return True
                Else
                    MsgBox("Error aplicando descuentos")
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try

        End Function
        ''' <summary>
        ''' Without CodPedidos the user picks from AlbC rows of the invoice's third party that are
        ''' closed, not invoiced, not annulled and in state 'C', oldest FECHA_CIERRE first.
        ''' </summary>
        Public Shared Function ImportarAlbC(ByVal CodFra As String, Optional ByVal CodPedidos As String = "", Optional ByRef respDescuentoCab As Double = 0) As Boolean

            Try
                Dim CodTercero As String = DimeValorCampo(True, CodFra, "COD_TERCERO")

                Dim Sel As String = CodPedidos
                If CodPedidos = "" Then
                    Dim Campos As String = "SELECT COD_PEDIDO,NUMERO,REF_TERCERO,FECHA_CIERRE,BASE_DIV,IVA_DIV "
                    Dim Sql As String = Campos
                    Sql = Sql & " FROM " & AlbC.Tabla
                    Sql = Sql & " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero) & " AND COD_FRA IS NULL AND FECHA_CIERRE IS NOT NULL AND FECHA_ANULACION IS NULL AND ESTADO='C' ORDER BY FECHA_CIERRE"
                    ' An empty selection skips the block, so the function returns False.
                    Sel = _Sesion.Db.WPantalla_SeleccionarDatos(Sql, "Seleccione albaranes")
                End If

                If Sel <> "" Then
                    Dim Agrupar As Boolean
                    ' Only the value "A" turns grouping on; any other value, empty included, turns
                    ' it off.
                    Select Case _ST.Core.ParametroConfiguracion("FraCAgruparAlbaranes")
                        Case "A"
                            Agrupar = True
                        Case Else
                            Agrupar = False
                    End Select

                    ' Commas become semicolons so that caller lists and selection results are both
                    ' split by VCad on ';'. The loop ends only once Sel has been consumed to
                    ' empty.
                    Sel = Sel.Replace(",", ";")
                    Dim AlbBien As Integer
                    Dim AlbMal As Boolean
                    Dim DescuentoCab As Double = A_Double(DimeValorCampo(True, CodFra, "P_DESC1"))
                    Do While Sel <> ""
                        Dim CodAlb As String = VCad(Sel, ";")
                        Dim Coste As Double
                        If AlbC.FacturaAlbaranProve(CodFra, CodAlb, Agrupar, True, Coste) = True Then
                            AlbBien += 1
                            ' Only the first success fills respDescuentoCab. If notes X and Y
                            ' succeed with Coste 5 and 7, it receives 5.
                            If AlbBien = 1 Then
                                respDescuentoCab = Coste
                            End If
                        Else
                            MsgBox("NO SE PUDO FACTURAR EL ALBARAN " & CodAlb)
                            AlbMal = True
                        End If
                    Loop
                    ' A failed note does not stop the others. The result is True only if every
                    ' note was billed.
                    Return Not AlbMal
                End If

            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function
        ''' <summary>
        ''' Works only for sales invoices; with EsCompra True nothing runs and False is returned.
        ''' Pending is TOTAL_DIV minus TB_COBROS amounts minus paid instalment amounts.
        ''' </summary>
        Public Shared Function ActualizarCobrosPtes(ByVal EsCompra As Boolean, ByRef CodFactura As String, Optional ByRef NoAvisar As Boolean = False) As Boolean
            Try
                If Not EsCompra Then
                    Dim vTabla As String = StrTrazabilidad.TablaFraVCab
                    Dim HayCobrado As Double = 0
                    Dim Sql As String = "SELECT SUM(IMPORTE) FROM TB_COBROS WHERE COD_FACTURA=" + CodFactura.SQL_EntreComillas
                    Dim Registro() = _Sesion.Db.DimeValorCampos(Sql)
                    If Registro IsNot Nothing Then
                        HayCobrado = _Sesion.Db.A_Double(Registro(0))
                    End If

                    Dim tablaAplicar As String = ""
                    ' Inside this branch EsCompra is False, so paid instalments always come from
                    ' TB_FRAV_VENC.
                    If EsCompra = True Then tablaAplicar = "TB_FRAC_VENC" Else tablaAplicar = "TB_FRAV_VENC"
                    Sql = "SELECT SUM(IMPORTE) FROM " & tablaAplicar & " WHERE PAGADO=1 AND COD_FACTURA=" + CodFactura.SQL_EntreComillas
                    Registro = _Sesion.Db.DimeValorCampos(Sql)
                    If Registro IsNot Nothing Then
                        HayCobrado += _Sesion.Db.A_Double(Registro(0))
                    End If

                    Dim Total As Double = 0
                    Sql = "SELECT TOTAL_DIV FROM " & vTabla & " WHERE COD_FACTURA=" + CodFactura.SQL_EntreComillas
                    Registro = _Sesion.Db.DimeValorCampos(Sql)
                    If Registro IsNot Nothing Then
                        Total = _Sesion.Db.A_Double(Registro(0))
                    End If

                    ' Example: TOTAL_DIV 121, collections 50 and paid instalments 21 give Ptes =
                    ' 50. Overpayment leaves a negative value.
                    Dim Ptes As Double = Total - HayCobrado

                    Dim ok As Boolean
                    ' A residue under 0.0001 in either direction is treated as fully settled,
                    ' which clears the pending flag.
                    If Math.Abs(Ptes) < 0.0001 Then
                        Ptes = 0
                        ok = False
                    Else
                        ok = True
                    End If

                    If CodFactura <> "" Then
                        ' In VB, -True is 1 and -False is 0, so the flag is stored as 1 or 0. Ptes
                        ' is stored with its sign.
                        If _Sesion.Db.EjecutarSql("UPDATE " & vTabla & " SET CH_COBROS_PENDIENTES=" & Math.Abs(-ok) & ",IMPORTE_PENDIENTE=" & _Sesion.Db.SQL.A_Numero(Ptes) & " WHERE COD_FACTURA=" & CodFactura.SQL_EntreComillas) <> 0 Then
                            If NoAvisar = False Then
                                Util.DarMensaje("FACTURA ACTUALIZADA PTE=" & Ptes)
                            End If
                            Return True
                        Else
                            MsgBox("LA FACTURA '" + CodFactura + "' NO HA PODIDO SER ACTUALIZADA")
                        End If
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try

        End Function
        ''' <summary>
        ''' The discount UPDATE always runs. Only non-empty cost centres are joined with commas into
        ''' a second UPDATE. For example, centroCoste2 "B" alone gives SET CENTRO_COSTE2='B'. The
        ''' result is True whatever EjecutarSql returns.
        ''' </summary>
        Public Shared Function FraV_AplicarDatosCabecera(codFra As String, descuentoCab As Double, centroCoste As String, centroCoste2 As String, centroCoste3 As String) As Boolean
            _Sesion.Db.EjecutarSql("UPDATE " & StrTrazabilidad.TablaFraVCab & " SET P_DESC1=" + _Sesion.Db.SQL.A_Numero(descuentoCab) + " WHERE COD_FACTURA=" + codFra.SQL_EntreComillas)
            Dim Sql As String = ""
            If centroCoste <> "" Then Sql = "CENTRO_COSTE=" & _Sesion.Db.SQL.PonComillas(centroCoste)
            If centroCoste2 <> "" Then
                If Sql <> "" Then Sql = Sql & ","
                Sql = Sql & "CENTRO_COSTE2=" & _Sesion.Db.SQL.PonComillas(centroCoste2)
            End If
            If centroCoste3 <> "" Then
                If Sql <> "" Then Sql = Sql & ","
                Sql = Sql & "CENTRO_COSTE3=" & _Sesion.Db.SQL.PonComillas(centroCoste3)
            End If
            If Sql <> "" Then
                Dim Sql2 As String = "UPDATE " & StrTrazabilidad.TablaFraVCab & " SET " + Sql + " WHERE COD_FACTURA=" + _Sesion.Db.SQL.PonComillas(codFra)
                _Sesion.Db.EjecutarSql(Sql2)
            End If

            Return True
        End Function

    End Class

#End Region

End Class
End Namespace
