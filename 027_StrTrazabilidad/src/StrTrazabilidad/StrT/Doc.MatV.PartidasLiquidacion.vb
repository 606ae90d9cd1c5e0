' Settles slaughter lots (MV_Partidas) by building purchase or sale invoices from the lines of a
' liquidation type and stamping the lots with who settled them, when, and with which document.
' GenerarLiquidacionMatanza reads the lots' entrador and that tercero's MAT_TIPO_LIQ, then walks
' the MV_LiquidacionLinea rows ordered by TipoFra. It opens one invoice header per TipoFra and
' adds a line wherever the computed quantity or weight warrants it. When an invoice is closed it
' calls MarcarComoLiquidada, which recalculates it and writes its code into the lots.
' MarcarComoLiquidadaC does the same for a single lot by Id, split into canal and matanza fields.
' ExisteCrotal checks whether a crotal is already on any lot line.
Imports StrTrazabilidad.StrT
Imports SW.ModuloSt
Imports SW

Namespace StrTrazabilidad.StrT


    Partial Public Class Doc

        Partial Friend Class MatV


            Partial Public Class Partidas

                ''' <summary>
                ''' Returns True as soon as MV_PartidasLin has any row with this crotal. When there
                ''' is none, or the query fails after the error is shown, the function ends without
                ''' a Return and yields False.
                ''' </summary>
                Public Shared Function ExisteCrotal(Crotal As String) As Boolean
                    Try
                        Dim Sql As String
                        Sql = "SELECT ID,LINEA FROM MV_PartidasLin"
                        Sql += " WHERE Crotal=" & _Sesion.Db.SQL.PonComillas(Crotal)
                        Dim Valores As Object() = _Sesion.Db.DimeValorCampos(Sql)
                        If Valores IsNot Nothing Then
                            'Crotal duplicado
                            Return True
                        End If
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' FiltroPartidas is a raw SQL condition placed after WHERE. It must pick the same
                ''' lots the invoice was generated from. Returns True only when the UPDATE runs
                ''' without failure.
                ''' </summary>
                Public Shared Function MarcarComoLiquidada(FiltroPartidas As String, TipoLiquidacion As String, EsCompra As Boolean, CodFra As String) As Boolean
                    Try
                        If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Liq", True) Then Return False
                        If CodFra = "" Then
                            Exit Function
                        End If
                        ' Recalculates the invoice's totals before the lots are stamped with its
                        ' code, so the lines added by GenerarLiquidacionMatanza are reflected in
                        ' the document.
                        Doc.Fra.Calcular(EsCompra, CodFra, True)

                        Dim campo As String = ""
                        ' Purchase and sale invoices go to separate columns, so one lot can carry
                        ' both a purchase and a sale settlement at once.
                        If EsCompra Then campo = "FraCMatanza" Else campo = "FraVMatanza"

                        Dim Sql As String
                        Sql = "UPDATE MV_Partidas SET"
                        Sql += " TipoLiquidacion=" & _Sesion.Db.SQL.PonComillas(TipoLiquidacion)
                        Sql += ",FechaLiquidacion=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                        Sql += ",UsuarioLiquidacion=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                        Sql += "," & campo & "=" & _Sesion.Db.SQL.PonComillas(CodFra)
                        Sql += " WHERE " & FiltroPartidas
                        ' Restricts the update to lots not yet linked on this side. A lot already
                        ' invoiced keeps its first invoice code and its original date and user.
                        Sql += " AND " & campo & " IS NULL"
                        If _Sesion.Db.EjecutarSql(Sql, False) Then Return True
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                End Function
                ''' <summary>
                ''' Marks a single lot by Id against a delivery note or invoice. Tipo_CM "C" writes
                ''' the canal fields (the ones with the C suffix) and "M" writes the plain matanza
                ''' fields.
                ''' </summary>
                Public Shared Function MarcarComoLiquidadaC(Tipo_CM As String, Id As Integer, TipoLiquidacion As String, EsCompra As Boolean, CodDocumento As String) As Boolean
                    Try
                        If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Liq", True) Then Return False
                        If CodDocumento = "" Then Exit Function

                        ' The liquidation type decides whether CodDocumento is a delivery note
                        ' ("Alb") or an invoice, and the matching recalculation is run before the
                        ' lot is stamped.
                        If Doc.MatV.Liquidacion.Tipos.TipoDocumento(TipoLiquidacion) = "Alb" Then
                            If EsCompra Then
                            Else
                                Call _ST.Core.Empresa.Docs.AlbV.Calcula(CodDocumento, False, True)
                            End If
                        Else
                            Doc.Fra.Calcular(EsCompra, CodDocumento, True)
                        End If


                        Dim campo As String = ""
                        Dim Sql As String
                        Sql = "UPDATE MV_Partidas SET"
                        Select Case Tipo_CM
                            Case "C"
                                If EsCompra Then campo = "FraCCanales" Else campo = "FraVCanales"
                                Sql += " TipoLiquidacionC=" & _Sesion.Db.SQL.PonComillas(TipoLiquidacion)
                                Sql += ",FechaLiquidacionC=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                                Sql += ",UsuarioLiquidacionC=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                            Case "M"
                                If EsCompra Then campo = "FraCCueros" Else campo = "FraVMatanza"
                                Sql += " TipoLiquidacion=" & _Sesion.Db.SQL.PonComillas(TipoLiquidacion)
                                Sql += ",FechaLiquidacion=" & _Sesion.Db.SQL.A_Fecha(Now, True)
                                Sql += ",UsuarioLiquidacion=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                        End Select

                        Sql += "," & campo & "=" & _Sesion.Db.SQL.PonComillas(CodDocumento)
                        ' Only the one lot is updated. A failed update falls through to the
                        ' message below, and the function then returns False.
                        Sql += " WHERE Id=" & Id.ToString
                        If _Sesion.Db.EjecutarSql(Sql, False) Then Return True
                        MsgBox("FALLO MARCANDO COMO LIQUIDADA LA PARTIDA:" & CStr(Id))
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Messages for the user are appended to FF. FechaLiquidacion is a date string: it
                ''' goes through CDate for the header and is passed unchanged to each line.
                ''' </summary>
                Public Shared Function GenerarLiquidacionMatanza(FiltroPartidas As String, ByRef FF As FListaMensajes, FechaLiquidacion As String) As Boolean
                    Try
                        If Not _ST.Core.Permisos.TienePermisos("Matanza_V_Liq", True) Then
                            Return False
                        End If

                        Dim Num As Integer = 0
                        Dim TipoLiquidacion As String
                        'Se filtra por datos técnicos del proveedor, si la factura es
                        'de macho , cuero o ambos
                        If FiltroPartidas = "" Then
                            FF.NuevaLinea("Filtro de partidas incorrecto")
                            Exit Function
                        End If

                        ' All filtered lots are expected to share one entrador. The three values
                        ' are read by position (0 type, 1 code, 2 centre), following this select
                        ' list.
                        Dim Campos As String = "DISTINCT TipoTercero,CodTercero,CodCentro"

                        Dim Sql As String
                        Sql = "SELECT " & Campos & " FROM MV_Partidas"
                        Sql += " WHERE " & FiltroPartidas
                        Dim valores As Object() = _Sesion.Db.DimeValorCampos(Sql)
                        If valores Is Nothing Then
                            FF.NuevaLinea("No hay partidas")
                            Return False
                        End If
                        Dim TipoTercero As String = valores(0).ToString
                        Dim CodTercero As String = valores(1).ToString
                        Dim CodCentroEntrador As String = valores(2).ToString

                        If TipoTercero = "" Or CodTercero = "" Then
                            FF.NuevaLinea("No se ha definido el tipo y código del ENTRADOR en las partidas")
                            Exit Function
                        End If

                        ' The tercero's MAT_TIPO_LIQ setting selects which MV_LiquidacionLinea
                        ' rows price this settlement.
                        TipoLiquidacion = Datos.Terceros.DimeDato(CodTercero, "MAT_TIPO_LIQ")
                        If TipoLiquidacion = "" Then
                            FF.NuevaLinea("No se ha definido el tipo de liquidación de matanza en el ENTRADOR: " & CodTercero)
                            Exit Function
                        End If

                        Sql = "SELECT TipoFra,Codigo,Nombre,Precio,PesoDesde,PesoHasta,FormulaCantidad,FormulaPeso,TipoPrecio,Observacion,CondicionLinea"
                        Sql += " FROM MV_LiquidacionLinea"
                        Sql += " WHERE Tipo=" & _Sesion.Db.SQL.PonComillas(TipoLiquidacion)
                        Sql += " ORDER BY TipoFra,Orden"

                        Dim Tb As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                        ' A liquidation type with no lines yields False, and no invoice is
                        ' created.
                        If Tb Is Nothing OrElse Tb.Rows.Count = 0 Then Exit Function
                        ' The lots settled, as CalculaFormulaCantidad takes them (Ids separated by ';').
                        Dim IdsPartidas As String = String.Join(";", _Sesion.Db.DataTable("SELECT Id FROM MV_Partidas WHERE " & FiltroPartidas, Nothing, "Table", False).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString))

                        Dim EsCompra As Boolean
                        Dim NumFra As String = ""

                        Dim VarFra As String = ""
                        Dim VarFraL As String = ""
                        Dim VarFraR As String = ""
                        Dim Numlinea As Integer = 0

                        Dim TipoFraLiquidacionAux As String = ""

                        For Each R As DataRow In Tb.Rows
                            'Nueva linea numerada
                            Dim TipoFraLiquidacion As String = R(0).ToString
                            If TipoFraLiquidacion = "" Then
                                FF.NuevaLinea("No se ha definido el tipo de factura en la liquidación. Tipo:" & TipoLiquidacion)
                                Return False
                            End If

                            Dim TipoTerceroFra As String

                            ' The rows are ordered by TipoFra, so a change of TipoFra closes the
                            ' current invoice and opens the next. For example, rows C1, C1, V1
                            ' give a purchase invoice with up to two lines. When V1 arrives, the
                            ' lots are marked with that purchase invoice and a sale header is
                            ' written.
                            If TipoFraLiquidacion <> TipoFraLiquidacionAux Then
                                TipoFraLiquidacionAux = TipoFraLiquidacion
                                'Nueva factura
                                If NumFra <> "" Then
                                    'Al hacer el corte de factura cambiamos el estado de la partida a LIQUIDADA
                                    'Y el numero de factura. SE SUPONE QUE AL IMPORTAR LOS PRECIOS SE HACEN CALCULOS MANUALES
                                    If Partidas.MarcarComoLiquidada(FiltroPartidas, TipoLiquidacion, EsCompra, NumFra) Then
                                        ' Num counts the invoices whose lots were marked. The
                                        ' function returns True only if it ends above zero.
                                        Num += 1
                                        FF.NuevaLinea("Partidas marcadas, grabada Fra: " & NumFra)
                                    End If
                                End If
                                Numlinea = 0
                                ' The first letter of TipoFra picks the side: "C" makes a purchase
                                ' invoice, and any other letter makes a sale. An empty TipoFra was
                                ' rejected just above, so Substring always has a character to
                                ' read.
                                Dim Es_Ca As String = TipoFraLiquidacion.Substring(0, 1).ToUpper
                                If Es_Ca = "C" Then
                                    EsCompra = True
                                    TipoTerceroFra = TipoTercero
                                Else
                                    EsCompra = False
                                    ' For a sale, the tercero type is looked up again for the same
                                    ' code and centre. The lots' own TipoTercero is used only for
                                    ' purchases.
                                    TipoTerceroFra = Datos.Terceros.DimeTipoTercero(False, CodTercero, CodCentroEntrador)
                                End If


                                ' VarFra, VarFraL and VarFraR are handed to DimeTablas for the
                                ' current side. VarFra and VarFraL then go into every NuevaLinea
                                ' call for this invoice.
                                Doc.Fra.DimeTablas(EsCompra, VarFra, VarFraL, VarFraR, "")

                                'Grabamos la cabecera 
                                NumFra = Doc.Fra.GrabarCabecera(EsCompra, "F", CDate(FechaLiquidacion), _ST.Core.Sistema.Empresa.Delegacion, "LC", CodTercero, CodCentroEntrador,
                                    TipoTerceroFra, "", 0, False, "M", "", "", "", 0, "", False, "", "", "", Nothing, 0, False, False, "", False)

                                ' An empty number means the header was not saved. The run stops
                                ' with False, and any invoice closed earlier in the loop stays
                                ' marked on the lots.
                                If NumFra = "" Then
                                    FF.NuevaLinea("Error grabando factura." & FiltroPartidas)
                                    Return False
                                End If
                            End If

                            Dim CodConcepto As String = R(1).ToString
                            Dim ConceptoNombre As String = R(2).ToString
                            Dim Precio As Double = _Sesion.Db.A_Double(R(3))
                            Dim PesoDesde As Double = _Sesion.Db.A_Double(R(4))
                            Dim PesoHasta As Double = _Sesion.Db.A_Double(R(5))
                            Dim FormulaCantidad As String = R(6).ToString
                            Dim FormulaPeso As String = R(7).ToString
                            Dim TipoPrecio As Integer = _Sesion.Db.A_Integer(R(8))
                            Dim Observacion As String = R(9).ToString
                            Dim CondicionLinea As String = R(10).ToString

                            ' The same evaluator yields quantity and weight from two formulas over
                            ' every settled lot. The line's weight band and CondicionLinea
                            ' restrict which lots count.
                            Dim Cantidad As Decimal = CalculaFormulaCantidad(IdsPartidas, FormulaCantidad, PesoDesde, PesoHasta, CondicionLinea)
                            Dim Peso As Double = CalculaFormulaCantidad(IdsPartidas, FormulaPeso, PesoDesde, PesoHasta, CondicionLinea)


                            ' Format turns the weight into text and the assignment converts it
                            ' back to Double, so the weight is rounded to the decimals of the
                            ' weight format before it is billed.
                            Peso = Format(Peso, _ST.Core.FormatoPeso)

                            'PRECIO_AUTO
                            If Cantidad <> 0 And TipoPrecio = 1 OrElse Peso <> 0 Then
                                ' And binds tighter than OrElse, so a line is added when (quantity
                                ' is non-zero and TipoPrecio is 1) or the weight is non-zero. For
                                ' example, quantity 3 with TipoPrecio 2 and weight 0 adds nothing,
                                ' while any non-zero weight adds a line. Numlinea restarts at 0
                                ' for each invoice.
                                Numlinea += 1
                                Doc.Fra.NuevaLinea(EsCompra, FechaLiquidacion, VarFra, VarFraL, NumFra, Numlinea _
                          , TipoPrecio, CodCentroEntrador, Cantidad _
                          , Peso, CodConcepto, ConceptoNombre, Observacion _
                          , Precio, _ST.Core.Empresa.Moneda, 0, 0, 0, 0, "", 0, 0, 0, "" _
                          , Date.MinValue, Date.MinValue, False, "", "", "", False, "", "", "", "")
                            End If

                        Next

                        'Marcamos los albaranes y facturas que a los que falta por marcar
                        If NumFra <> "" Then
                            'Al hacer el corte de factura cambiamos el estado de la partida a LIQUIDADA
                            'Y el numero de factura. SE SUPONE QUE AL IMPORTAR LOS PRECIOS SE HACEN CALCULOS MANUALES
                            If Partidas.MarcarComoLiquidada(FiltroPartidas, TipoLiquidacion, EsCompra, NumFra) Then
                                ' The last invoice sees no later TipoFra change, so it is only
                                ' closed here after the loop, and it counts toward Num like the
                                ' others.
                                Num += 1
                                FF.NuevaLinea("Partidas marcadas, grabada Fra: " & NumFra)
                            End If
                        End If

                        If Num > 0 Then
                            Return True
                        End If


                    Catch ex As Exception
                        ' Any exception is shown to the user, and the function returns False.
                        MostrarError(ex, "")
                    End Try
                End Function

            End Class


        End Class

    End Class

End Namespace
