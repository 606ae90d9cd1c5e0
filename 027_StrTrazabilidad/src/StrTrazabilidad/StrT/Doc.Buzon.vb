' Moves sales orders waiting in the inbox tables TB_ALBV_CAB_BUZON (headers) and TB_ALBV_LIN_BUZON
' (lines) into sales documents through the AlbV helpers. ImportarPedidos can first renumber the
' inbox orders. It then saves every header, then every line in order-code order, calling
' CalcularUnidadesEdi once per order after its lines. Each header or line that saves is deleted
' from the inbox straight away. When nothing failed, Vaciar empties both inbox tables. Headers are
' saved before lines, and each line takes its delivery date from AlbV by the order code the header
' step used.
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

#Region "Buzon"

    Partial Friend Class Buzon

        'Importar pedidos del Buzon
        Public Shared Function ImportarPedidos(ByVal FLog As SW.FListaMensajes) As Integer

            Try
                ' Set by any failed header or line; it decides whether the success log, Vaciar and
                ' the count return happen.
                Dim Errores As Boolean
                ' Counts saved headers, not lines, and is the return value on full success.
                Dim NumPeds As Integer

                Dim SQL As String = "SELECT * FROM TB_ALBV_CAB_BUZON"
                Dim Dat As DataTable = _Sesion.Db.DataTable(SQL)
                If Dat IsNot Nothing AndAlso Dat.Rows.Count > 0 Then

                    'Calculamos codigos nuevos
                    If _ST.Core.ParametroConfiguracion("PedVBuzonCalcCodigo").A_Boolean Then
                        ' When PedVBuzonCalcCodigo is on, each inbox order gets a fresh code from
                        ' DimeCodigoNuevoPedido for its delegation. The table is re-read
                        ' afterwards so the save loop sees the new codes.
                        For Each R As DataRow In Dat.Rows
                            Dim Delegacion As String = R("Delegacion").ToString
                            Dim CodigoNuevo As String = _ST.Core.Empresa.Docs.AlbV.DimeCodigoNuevoPedido(Delegacion)
                            Dim CodigoAntiguo As String = R("COD_PEDIDO").ToString

                            'Actualizamos tablas
                            Dim SQLA As String = "UPDATE TB_ALBV_CAB_BUZON SET "
                            ' Both updates share SQLB, so lines get the same new code and are
                            ' matched by the same old code as their header.
                            Dim SQLB As String = "COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodigoNuevo)
                            SQLB &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodigoAntiguo)
                            Dim NumReg As Integer = _Sesion.Db.EjecutarSql(SQLA & SQLB)

                            ' Lines are renamed only when a header row changed. For example, if
                            ' the old code matched no header, NumReg is 0 and its lines keep the
                            ' old code.
                            If NumReg > 0 Then
                                SQLA = "UPDATE TB_ALBV_LIN_BUZON SET "
                                _Sesion.Db.EjecutarSql(SQLA & SQLB)
                            End If
                        Next

                        'Refrescamos datatable
                        Dat = _Sesion.Db.DataTable(SQL)
                    End If

                    'BUCLE DE PEDIDOS
                    For Each RDat As DataRow In Dat.Rows
                        Dim CodigoPed As String = Trim(RDat("COD_PEDIDO").ToString)
                        Dim Delegacion As String = RDat("DELEGACION").ToString
                        Dim CodTercero As String = Trim(RDat("COD_TERCERO").ToString)
                        Dim CodCentro As String = Trim(RDat("COD_CENTRO").ToString)
                        Dim TipoTercero As String = RDat("TIPO_TERCERO").ToString
                        Dim RefPedido As String = Trim(RDat("REF_PEDIDO").ToString)
                        Dim Divisa As String = Trim(RDat("DIVISA").ToString)
                        Dim Observaciones As String = Trim(RDat("OBSERVACIONES").ToString)
                        Dim PorcDto1 As Double = _Sesion.Db.A_Double(RDat("PORC_DTO1"))


                        Dim FechaPedido As Date
                        ' A missing or non-date value falls back to the current moment; the
                        ' delivery date below does the same.
                        If IsDate(RDat("FECHA_PEDIDO")) Then FechaPedido = RDat("FECHA_PEDIDO") Else FechaPedido = Now()

                        Dim FechaEntrega As Date
                        If IsDate(RDat("FECHA_ENTREGA")) Then FechaEntrega = RDat("FECHA_ENTREGA") Else FechaEntrega = Now()

                        ' GrabarCabecera returns the new document number, or an empty string on
                        ' failure. The inbox code CodigoPed is passed in as well, and it is the
                        ' key later used for the lines.
                        Dim NumDoc As String = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", CodTercero, CodCentro, FechaPedido, FechaEntrega, TipoTercero, Divisa, "",
                                                                                0, False, Observaciones, "", "", "", False, RefPedido, PorcDto1, CodigoPed, False,
                                                                                "", "", "", "", "", "", "", "", "", "", False, "", "", "", "", "", "", "", False, Delegacion, True)
                        If NumDoc = "" Then
                            FLog.NuevaLinea("ERROR AL GRABAR CABECERA " & CodigoPed)
                            Errores = True
                        Else
                            NumPeds += 1
                            ' A saved header leaves the inbox, so a later import saves only what failed.
                            _Sesion.Db.EjecutarSqlParametros("DELETE FROM TB_ALBV_CAB_BUZON WHERE COD_PEDIDO={0}", {RDat("COD_PEDIDO")})
                        End If
                    Next
                End If

                'Grabamos lineas
                SQL = "SELECT * FROM TB_ALBV_LIN_BUZON ORDER BY COD_PEDIDO"
                ' Ordering by code keeps each order's lines together for the per-order EDI step.
                ' Lines whose header failed are still attempted.
                Dat = _Sesion.Db.DataTable(SQL)
                If Dat IsNot Nothing AndAlso Dat.Rows.Count > 0 Then

                    Dim CodigoPedOld As String = ""

                    For Each R As DataRow In Dat.Rows
                        Dim CodigoPed As String = Trim(R("COD_PEDIDO").ToString)
                        ' With codes A, A, B: the first row calls CalcularUnidadesEdi("") as a
                        ' no-op, the third row calls it for A, and the call after the loop handles
                        ' B.
                        If CodigoPed <> CodigoPedOld Then
                            'Ponemos Udsv_Edi
                            CalcularUnidadesEdi(CodigoPedOld)
                            CodigoPedOld = CodigoPed
                        End If
                        Dim Codigo As String = R("COD_ARTICULO").ToString
                        Dim Ud As Double = _Sesion.Db.A_Double(R("UD"))
                        Dim KG As Double = _Sesion.Db.A_Double(R("KG"))
                        Dim Precio As Double = _Sesion.Db.A_Double(R("PRECIO"))
                        Dim PorcDtoLin As Double = _Sesion.Db.A_Double(R("PORC_DTO_LIN"))
                        ' The delivery date comes from the saved order through AlbV, not from the
                        ' inbox line.
                        Dim FechaEntrega As Date = _ST.Core.Empresa.Docs.AlbV.DimeFechaEntrega(CodigoPed)
                        Dim ConceptoLin As String = R("CONCEPTO").ToString
                        Dim DescLin As String = R("DESCRIPCION").ToString

                        Dim Resul As Integer = _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(CodigoPed, FechaEntrega, Codigo, "", "", "", Ud, KG, Precio, "", 0, 0, 0, 0, "",
                                    DescLin, ConceptoLin, False, 0, PorcDtoLin, "")
                        ' GrabarLineaPedido signals failure with 0, so the logged suffix is always
                        ' _0. A saved line is deleted by order code and LINEA, so only failed
                        ' lines stay behind.
                        If Resul = 0 Then
                            FLog.NuevaLinea("ERROR AL GRABAR LINEA " & CodigoPed & "_" & Resul)
                            Errores = True
                        Else
                            _Sesion.Db.EjecutarSqlParametros("DELETE FROM TB_ALBV_LIN_BUZON WHERE COD_PEDIDO={0} AND LINEA={1}", {R("COD_PEDIDO"), R("LINEA")})
                        End If
                    Next
                    'Ponemos Udsv_Edi ultimo pedido
                    CalcularUnidadesEdi(CodigoPedOld)
                End If

                ' If any header or line failed, the inbox keeps what failed and the function falls
                ' through, returning the Integer default of 0. An exception also returns 0.
                If Not Errores Then
                    ' Vaciar then clears anything still in the inbox. The count returned is
                    ' orders, not lines.
                    FLog.NuevaLinea(NumPeds & " pedidos importados del buzón correctamente")
                    Vaciar(FLog)
                    Return NumPeds
                End If

            Catch ex As Exception
                ' After showing the error the function returns 0.
                SW.Util.MostrarError(ex)
            End Try

        End Function

        ''' <summary>
        ''' Copies UDS into UD_EDI and PESO into KG_EDI for every line of one order, in the table
        ''' named by TablaAlbVLin. An empty code returns False without touching the database. A
        ''' nonzero EjecutarSql result counts as True; the caller ignores the result.
        ''' </summary>
        Private Shared Function CalcularUnidadesEdi(ByVal codPedido As String) As Boolean
            Try
                If codPedido <> "" Then
                    Dim SQL As String = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET UD_EDI=UDS,KG_EDI=PESO WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedido)
                    If _Sesion.Db.EjecutarSql(SQL) Then Return True
                End If
                Return False
            Catch ex As Exception
                ' After showing the error it falls through to the Boolean default, False.
                SW.Util.MostrarError(ex)
            End Try
        End Function

        'Vaciar buzon
        Public Shared Function Vaciar(Optional ByRef FLog As SW.FListaMensajes = Nothing) As Boolean
            ' Deletes every row from both inbox tables, lines first and then headers, whether or
            ' not they were imported.
            Try
                Dim SR As Boolean = False

                _Sesion.Db.EjecutarSql("DELETE FROM TB_ALBV_LIN_BUZON")
                _Sesion.Db.EjecutarSql("DELETE FROM TB_ALBV_CAB_BUZON")

                ' SR is never changed, so any run without an exception returns True.
                Return Not SR

            Catch ex As Exception
                ' With a log, the full exception text goes there instead of an error dialog;
                ' either way the function returns False.
                If FLog Is Nothing Then
                    SW.Util.MostrarError(ex)
                Else
                    FLog.NuevaLinea(ex.ToString)
                End If
                Return False
            End Try
        End Function

    End Class

#End Region

#Region "Depo"

    Partial Public Class Depo

    End Class

#End Region

End Class
End Namespace
