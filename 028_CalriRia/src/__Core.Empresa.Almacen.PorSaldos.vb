' Keeps warehouse stock for articles in two separate ways. The AL_Movim ledger stores each
' movement with a running balance of units, kg and value per warehouse and article.
' GenerarMovimientos turns document lines into ledger movements through RegistrarNuevoMovimiento,
' which reads the prior balance with DimeSaldos, inserts the row and then has ActualizarSaldos
' replay the rows from that date so later balances follow. SqlStock builds a stock query from the
' latest balances in that ledger. Closing a sales delivery note instead goes through
' ComprobarMovAlmacenAlbVenta and ComprobarMovAlmacenSaldos into NuevoMovAlmacen, which writes
' TB_ALM_MOV and shifts pieces and kg between locations in TB_ALM_SALDOS through
' CambiaSaldoAlmacen.
Imports SW
Imports StrExtensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Almacen
            Partial Public Class __PorSaldos

                ''' <summary>
                ''' Registers one AL_Movim movement per row of DT, all for the same document and
                ''' movement type. A Nothing table records nothing and still returns True. The
                ''' function either returns True or throws, so callers learn of a failure only
                ''' through the exception.
                ''' </summary>
                Private Function GenerarMovimientos(ByVal tipoMov As __Core.__Empresa.__Almacen.__PorSaldos.TiposMov, ByVal Documento As String, ByVal DT As DataTable) As Boolean
                    Dim cont As Integer
                    If DT IsNot Nothing Then
                        Dim almacen As String
                        Dim fecha As Date
                        Dim codArticulo As String
                        Dim unidades As Decimal
                        Dim kg As Decimal
                        Dim importe As Decimal
                        Dim precioNeto As Decimal

                        ' precioNeto is declared outside the loop. When the divisor below is zero,
                        ' it is 0 for that row.
                        For Each DR As DataRow In DT.Rows
                            ' DT must supply the columns Almacen, Fecha, CodArticulo, Unidades and
                            ' kg for every type, plus Importe for IN or Precio for the other
                            ' types.
                            almacen = DR("Almacen").ToString
                            fecha = DR("Fecha")
                            codArticulo = DR("CodArticulo").ToString
                            unidades = _core.dbE.A_Decimal(DR("Unidades"))
                            kg = _core.dbE.A_Decimal(DR("kg"))

                            ' IN rows carry a total value rather than a unit price, so the net
                            ' price is derived here. Example: Importe 120 over 10 units gives 12;
                            ' with TIPO_PRECIO other than 1, 120 over 25 kg gives 4.8.
                            If tipoMov = __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.IN Then
                                importe = _core.dbE.A_Decimal(DR("Importe"))
                                precioNeto = 0
                                ' TIPO_PRECIO 1 prices the article per unit; any other value,
                                ' including a missing one converted to 0, prices it per kg.
                                ' RegistrarNuevoMovimiento applies the same rule when it rebuilds
                                ' the total.
                                Dim tipoPrecio As Integer = _core.dbE.A_Integer(_core.Empresa.Articulos.ValorCampo(codArticulo, "TIPO_PRECIO"))
                                If tipoPrecio = 1 Then
                                    If unidades <> 0 Then
                                        precioNeto = importe / unidades
                                    End If
                                Else
                                    If kg <> 0 Then
                                        precioNeto = importe / kg
                                    End If
                                End If
                            Else
                                ' Non-IN movements take the price as given and never divide, so a
                                ' zero quantity causes no problem on this branch.
                                precioNeto = _core.dbE.A_Decimal(DR("Precio"))
                            End If
                            Dim cliente As String = ""
                            Dim proveedor As String = ""
                            ' Only AC and AV look up a third party from the document header. Every
                            ' other type stores both cliente and proveedor as empty strings.
                            Select Case tipoMov
                                Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC
                                    proveedor = _core.Empresa.Docs.AlbC.DimeTercero(Documento)
                                Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AV
                                    cliente = _core.Empresa.Docs.AlbV.DimeTercero(Documento)
                            End Select
                            ' Movements are inserted one at a time with no surrounding
                            ' transaction. Rows registered before a failure stay in AL_Movim when
                            ' the exception below is thrown.
                            If RegistrarNuevoMovimiento(almacen, fecha, tipoMov, Documento, codArticulo, unidades, kg, precioNeto, cliente, proveedor) Then
                                cont += 1
                            Else
                                Throw New Exception("Error generando movimiento:" & tipoMov.ToString & ":" & Documento & " Artículo:" & codArticulo)

                            End If
                        Next
                    End If
                    Return True

                End Function


                ''' <summary>
                ''' Counts the AL_Movim rows stored for this movement type and document. The count
                ''' is returned through respNumeroMov, and the result is True only when it is above
                ''' zero.
                ''' </summary>
                Public Function TieneMovimientos(ByVal tipoMov As __Core.__Empresa.__Almacen.__PorSaldos.TiposMov, ByVal documento As String, Optional ByRef respNumeroMov As Integer = 0) As Boolean
                    respNumeroMov = 0
                    Dim Sql As String = "SELECT COUNT(ID) FROM AL_Movim"
                    Sql &= " WHERE TipoMov=" & _core.dbE.SQL.PonComillas(tipoMov.ToString)
                    Sql &= " AND Documento=" & _core.dbE.SQL.PonComillas(documento)
                    Dim DR As DataRow = _core.dbE.DimeDataRow(Sql)
                    ' If no row comes back, respNumeroMov keeps the 0 set above and the function
                    ' reports that no movements exist.
                    If DR Is Nothing Then
                        Return False
                    Else
                        respNumeroMov = _core.dbE.A_Integer(DR(0))
                        If respNumeroMov > 0 Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                End Function

                ''' <summary>
                ''' Inserts one AL_Movim row with its own running balance and then rewrites the
                ''' balances of every row from fecha onward, so back-dated movements leave later
                ''' balances consistent. Unknown movement types throw before anything is written.
                ''' </summary>
                Public Function RegistrarNuevoMovimiento(ByVal almacen As String, ByVal fecha As Date, ByVal tipoMov As __Core.__Empresa.__Almacen.__PorSaldos.TiposMov, ByVal documento As String, ByVal codArticulo As String, ByVal Unidades As Decimal, ByVal kg As Decimal, ByVal precioNeto As Decimal, ByVal cliente As String, ByVal proveedor As String) As Boolean
                    Dim Signo As String
                    ' Quantities are stored as positive amounts with a separate Signo. AC and IN
                    ' add, AV subtracts, and RE and TR take their sign from the incoming
                    ' quantities.
                    Select Case tipoMov
                        Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AC, __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.IN
                            Signo = "+"
                        Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.AV
                            Signo = "-"
                        Case __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.RE, __Core.__Empresa.__Almacen.__PorSaldos.TiposMov.TR
                            Signo = "+"
                            ' For RE and TR a negative amount becomes a "-" movement with positive
                            ' values. Example: Unidades -3, kg -1.5 gives Signo "-", Unidades 3,
                            ' kg 1.5. When units are positive, kg is not checked, so Unidades 5
                            ' with kg -1 stays "+".
                            If Unidades < 0 Then
                                Signo = "-"
                                Unidades = -Unidades
                                kg = -kg
                            ElseIf Unidades = 0 Then
                                ' With zero units the sign comes from kg. Example: Unidades 0, kg
                                ' -2 gives Signo "-" and kg 2, while negating zero units leaves
                                ' them at 0.
                                If kg < 0 Then
                                    Signo = "-"
                                    Unidades = -Unidades
                                    kg = -kg
                                End If
                            End If
                        Case Else
                            Throw New Exception("Tipo de movimiento incorrecto")
                    End Select

                    ' The quantity that gets priced depends on the article. TIPO_PRECIO 1 uses
                    ' units and anything else uses kg, matching the division in
                    ' GenerarMovimientos, so for IN rows precio times Cantidad gives back roughly
                    ' the original Importe.
                    Dim tipoPrecio As Integer = _core.dbE.A_Integer(_core.Empresa.Articulos.ValorCampo(codArticulo, "TIPO_PRECIO"))
                    Dim candadValor As Decimal
                    Select Case tipoPrecio
                        Case 1
                            candadValor = Unidades
                        Case Else
                            candadValor = kg
                    End Select

                    Dim importe As Decimal
                    ' Format returns text in the _core.FormatoEur pattern, and assigning that text
                    ' to a Decimal converts it back. The stored Importe is therefore the product
                    ' rounded as that format dictates, not the raw product.
                    importe = Format(precioNeto * candadValor, _core.FormatoEur)

                    ' ColocarCampoINSERT fills the empty column and value lists one field at a
                    ' time. The True flag is passed for text values and left off for dates and
                    ' numbers that are already formatted.
                    Dim sql As String = "INSERT INTO AL_Movim () VALUES ()"
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Almacen", almacen, True)
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Fecha", _core.dbE.SQL.A_Fecha(fecha))
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "TipoMov", tipoMov.ToString, True)
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Documento", documento, True)

                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Cliente", cliente, True)
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Proveedor", proveedor, True)

                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "CodArticulo", codArticulo, True)
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Signo", Signo, True)
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Unidades", _core.dbE.SQL.A_Numero(Unidades))
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "kg", _core.dbE.SQL.A_Numero(kg))
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Cantidad", _core.dbE.SQL.A_Numero(candadValor))

                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Precio", _core.dbE.SQL.A_Numero(precioNeto))
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "Importe", _core.dbE.SQL.A_Numero(importe))


                    'calcular saldos 
                    Dim saldoUnidades As Decimal = 0
                    ' The starting balance is the latest row on or before fecha, so movements
                    ' already stored for the same day come before this one. DimeSaldos returns
                    ' zeros when the article has no earlier movement in this warehouse.
                    Dim saldoKg As Decimal = 0
                    Dim saldoImporte As Decimal = 0
                    If DimeSaldos(almacen, codArticulo, fecha, saldoUnidades, saldoKg, saldoImporte) Then
                    End If
                    ' Example: a prior balance of 100 units with a "-" movement of 30 gives
                    ' SaldoUnidades 70. The kg and value balances are moved the same way.
                    If Signo = "-" Then
                        saldoUnidades = saldoUnidades - Unidades
                        saldoKg = saldoKg - kg
                        saldoImporte = saldoImporte - importe
                    Else
                        saldoUnidades = saldoUnidades + Unidades
                        saldoKg = saldoKg + kg
                        saldoImporte = saldoImporte + importe
                    End If

                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "SaldoUnidades", _core.dbE.SQL.A_Numero(saldoUnidades))
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "SaldoKg", _core.dbE.SQL.A_Numero(saldoKg))
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "SaldoImporte", _core.dbE.SQL.A_Numero(saldoImporte))
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "UsuarioCrea", _core.Identificacion.Usuario.Codigo, True)
                    ' GETDATE() is passed without quoting, so the creation time comes from the
                    ' database server rather than the client clock.
                    sql = _core.dbE.SQL.ColocarCampoINSERT(sql, "FechaCrea", "GETDATE()", False)

                    ' A balance computed as above can be stale if later-dated rows already
                    ' existed. ActualizarSaldos is run from fecha to recompute this row and all of
                    ' those after it.
                    If _core.dbE.EjecutarSql(sql) Then
                        Return Me.ActualizarSaldos(almacen, codArticulo, fecha)
                    Else
                        Return False

                    End If

                End Function
                ''' <summary>
                ''' Replays the ledger for one warehouse and article from desdeFecha, in date and Id
                ''' order, and corrects the stored running balances. It returns False if the rows
                ''' cannot be read or an update fails. An empty result returns True.
                ''' </summary>
                Public Function ActualizarSaldos(ByVal almacen As String, ByVal codArticulo As String, ByVal desdeFecha As Date) As Boolean
                    Dim Sql As String = "SELECT *"
                    Sql &= " FROM AL_Movim"
                    Sql &= " WHERE Almacen=" & _core.dbE.SQL.PonComillas(almacen)
                    Sql &= " AND CodArticulo=" & _core.dbE.SQL.PonComillas(codArticulo)
                    Sql &= " AND Fecha>=" & _core.dbE.SQL.A_Fecha(desdeFecha)
                    ' Ordering by Id inside a day makes the replay follow insertion order, the
                    ' same tie-break that DimeSaldos and SqlStock use to pick the latest row.
                    Sql &= " ORDER BY Fecha,Id"
                    Dim DT As DataTable = _core.dbE.DataTable(Sql)
                    If DT IsNot Nothing Then
                        If DT.Rows.Count > 0 Then

                            Dim cont As Integer = 0
                            Dim saldoUnidades As Decimal
                            Dim saldoKg As Decimal
                            Dim saldoImporte As Decimal

                            ' The seed balance is taken strictly before desdeFecha
                            ' (noIncluirLaFecha True), because every row on desdeFecha itself is
                            ' replayed below.
                            DimeSaldos(almacen, codArticulo, desdeFecha, saldoUnidades, saldoKg, saldoImporte, True)


                            For Each DR As DataRow In DT.Rows
                                cont += 1
                                Dim tipoMov As String = DR("TipoMov").ToString
                                Dim saldoUnidadesMov As Decimal = _core.dbE.A_Decimal(DR("SaldoUnidades"))
                                Dim saldoKgMov As Decimal = _core.dbE.A_Decimal(DR("SaldoKg"))
                                Dim saldoImporteMov As Decimal = _core.dbE.A_Decimal(DR("SaldoImporte"))
                                Dim UnidadesMov As Decimal = _core.dbE.A_Decimal(DR("Unidades"))
                                Dim kgMov As Decimal = _core.dbE.A_Decimal(DR("kg"))
                                Dim importeMov As Decimal = _core.dbE.A_Decimal(DR("Importe"))
                                Dim Signo As String = DR("Signo").ToString

                                ' An IN row acts as a stock count. It replaces the running balance
                                ' with its own units, kg and value instead of adding to them.
                                ' Example: a balance of 40 units followed by IN 35 gives 35,
                                ' whatever its Signo.
                                If tipoMov = "IN" Then
                                    saldoUnidades = _core.dbE.A_Decimal(DR("Unidades"))
                                    saldoKg = _core.dbE.A_Decimal(DR("Kg"))
                                    saldoImporte = _core.dbE.A_Decimal(DR("Importe"))
                                Else
                                    ' Other rows apply their stored sign. A "+" movement of 10 on
                                    ' a balance of 35 gives 45.
                                    If Signo = "-" Then
                                        saldoUnidades = saldoUnidades - UnidadesMov
                                        saldoKg = saldoKg - kgMov
                                        saldoImporte = saldoImporte - importeMov
                                    Else
                                        saldoUnidades = saldoUnidades + UnidadesMov
                                        saldoKg = saldoKg + kgMov
                                        saldoImporte = saldoImporte + importeMov
                                    End If
                                End If

                                ' Only rows whose stored balance differs are rewritten. Running it
                                ' again on consistent data issues no updates. A failed UPDATE stops
                                ' the replay and the function returns False.
                                If saldoUnidadesMov <> saldoUnidades Or saldoKgMov <> saldoKg Or saldoImporteMov <> saldoImporte Then
                                    Dim ID As Integer = _core.dbE.A_Integer(DR("Id"))
                                    Sql = "UPDATE AL_Movim SET"
                                    Sql &= " SaldoUnidades=" & _core.dbE.SQL.A_Numero(saldoUnidades)
                                    Sql &= ",SaldoKg=" & _core.dbE.SQL.A_Numero(saldoKg)
                                    Sql &= ",SaldoImporte=" & _core.dbE.SQL.A_Numero(saldoImporte)
                                    Sql &= " WHERE Id=" & ID.ToString
                                    ' The update is judged by EjecutarSql returning 0. Rows
                                    ' already corrected earlier in this loop stay updated when a
                                    ' later update fails.
                                    If _core.dbE.EjecutarSql(Sql) = 0 Then Return False
                                End If

                            Next
                        End If
                    Else
                        ' A Nothing table means the query failed, as distinct from a query that
                        ' returns no rows, which is treated as success.
                        Return False
                    End If
                    Return True
                End Function

                ''' <summary>
                ''' Returns the running balance of the most recent AL_Movim row for the warehouse
                ''' and article up to fecha, or zeros when there is none. It always returns True, so
                ''' callers rely on the ByRef values alone.
                ''' </summary>
                Public Function DimeSaldos(ByVal almacen As String, ByVal codArticulo As String, ByVal fecha As Date, ByRef saldoUnidades As Decimal, ByRef saldoKg As Decimal, ByRef saldoImporte As Decimal, Optional ByVal noIncluirLaFecha As Boolean = False) As Boolean
                    Dim Sql As String = "SELECT TOP 1 SaldoUnidades,SaldoKg,SaldoImporte"
                    Sql &= " FROM AL_Movim"
                    Sql &= " WHERE Almacen=" & _core.dbE.SQL.PonComillas(almacen)
                    Sql &= " AND CodArticulo=" & _core.dbE.SQL.PonComillas(codArticulo)
                    Dim condicion As String
                    ' noIncluirLaFecha switches the comparison to a strict one. ActualizarSaldos
                    ' needs this so the day it replays is not already counted in the seed.
                    If noIncluirLaFecha Then
                        condicion = "<"
                    Else
                        condicion = "<="
                    End If

                    Sql &= " AND Fecha" & condicion & _core.dbE.SQL.A_Fecha(fecha)
                    ' The latest row wins by date first and then by the highest Id, so of two
                    ' movements on the same date the one inserted later holds the balance.
                    Sql &= " ORDER BY Fecha DESC,Id DESC"
                    Dim DR As DataRow = _core.dbE.DimeDataRow(Sql)
                    If DR Is Nothing Then
                        saldoUnidades = 0
                        saldoKg = 0
                        saldoImporte = 0
                    Else
                        saldoUnidades = _core.dbE.A_Decimal(DR(0))
                        saldoKg = _core.dbE.A_Decimal(DR(1))
                        saldoImporte = _core.dbE.A_Decimal(DR(2))
                    End If

                    Return True

                End Function

                ''' <summary>
                ''' Returns the text of a stock query with one row per warehouse and article that
                ''' has movements matching filtro, joined to the article data. Each balance column
                ''' is the running balance of the latest movement, taken up to Fecha when Fecha
                ''' parses as a date and over all movements otherwise.
                ''' </summary>
                Public Function SqlStock(Fecha As String, filtro As String) As String
                    Dim filtroFecha As String
                    If IsDate(Fecha) Then
                        filtroFecha = " AND M1.Fecha<=" & _core.dbE.SQL.A_Fecha(CDate(Fecha))
                    Else
                        filtroFecha = ""
                    End If
                    ' filtro is inserted as raw SQL after WHERE, so it must use the aliases M and
                    ' A. An empty filter becomes the always-true 0<1 so the WHERE clause stays
                    ' valid.
                    If filtro = "" Then filtro = "0<1"

                    Dim Sql As String = "SELECT M.Almacen,M.CodArticulo [Código]"
                    Sql &= ",A.Nombre,A.Tipo_Articulo TipoArtículo,A.Clase,A.EsEnvase"
                    Sql &= ",A.UD_FACT Ud"
                    ' The three correlated subqueries each pick the top row in the same order, so
                    ' they read their three balances from the same movement. The date filter
                    ' applies only here, so the listed pairs come from movements of any date that
                    ' match filtro.
                    Sql &= ",(SELECT TOP 1 SaldoUnidades FROM AL_Movim M1 WHERE M1.Almacen=M.Almacen AND M1.CodArticulo=M.CodArticulo" & filtroFecha & " ORDER BY M1.Fecha DESC,M1.ID DESC) SaldoUnidades"
                    Sql &= ",(SELECT TOP 1 SaldoKg FROM AL_Movim M1 WHERE M1.Almacen=M.Almacen AND M1.CodArticulo=M.CodArticulo" & filtroFecha & " ORDER BY M1.Fecha DESC,M1.ID DESC) [SaldoKg]"
                    Sql &= ",(SELECT TOP 1 SaldoImporte FROM AL_Movim M1 WHERE M1.Almacen=M.Almacen AND M1.CodArticulo=M.CodArticulo" & filtroFecha & " ORDER BY M1.Fecha DESC,M1.ID DESC) [SaldoImporte]"
                    Sql &= " FROM AL_Movim M "
                    Sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=M.CodArticulo"
                    Sql &= " WHERE " & filtro
                    ' Every selected article column appears in GROUP BY so that a warehouse and
                    ' article pair yields one row.
                    Sql &= " GROUP BY M.Almacen,M.CodArticulo "
                    Sql &= ",A.Nombre,A.Tipo_Articulo,A.Clase,A.EsEnvase"
                    Sql &= ",A.UD_FACT"
                    Sql &= " ORDER BY M.CodArticulo"

                    Return Sql

                End Function

                ''' <summary>
                ''' Records the stock movements of a sales delivery note found by order code. Work
                ''' is done only when the AlmSaldosActivar parameter is nonzero and Tipo is
                ''' V_CERRAR. Every other case, including V_EXPORTAR, returns True without changes.
                ''' </summary>
                Public Function ComprobarMovAlmacenAlbVenta(ByVal Tipo As String, CodPedido As String, Optional ByVal CodTercero As String = "") As Boolean
                    Dim Sql As String
                    Try

                        If _core.ParametroConfiguracion("AlmSaldosActivar").A_Integer <> 0 Then
                            Select Case Tipo
                                Case "V_CERRAR"
                                    Dim tablaAlb As String = ""
                                    ' The header is read only when no customer code is passed in.
                                    ' When a caller supplies CodTercero, tablaAlb stays empty and
                                    ' the movements carry no delivery note reference.
                                    If CodTercero = "" Then
                                        Sql = "SELECT COD_TERCERO,SIGES_CDSERIE,SIGES_CDNUMERO"
                                        Sql &= " FROM " & Me._core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(CodPedido)
                                        Dim DRAL As Object() = _core.dbE.DimeValorCampos(Sql)
                                        ' If no header is found, CodTercero and tablaAlb stay
                                        ' empty and the lines are still processed.
                                        If DRAL Is Nothing Then

                                        Else
                                            CodTercero = DRAL(0).ToString
                                            ' The delivery note reference is built from the series
                                            ' and the number. Example: series A and number 125
                                            ' give "A-125".
                                            tablaAlb = DRAL(1).ToString & "-" & DRAL(2).ToString
                                        End If
                                    End If
                                    ' Every line that matches COD_PEDIDO is processed. KG_REAL is
                                    ' read as Double and UD_REAL as Integer, so fractional pieces
                                    ' are truncated by that conversion.
                                    Sql = "SELECT COD_ARTICULO,KG_REAL,UD_REAL FROM " & Me._core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _core.dbE.SQL.PonComillas(CodPedido)
                                    Dim DT As DataTable = _core.dbE.DataTable(Sql)
                                    If DT Is Nothing OrElse DT.Rows.Count = 0 Then
                                        'OJO: PUEDE SER UN POR DEFECTO
                                    Else
                                        For Each drlin As DataRow In DT.Rows
                                            ' Each line moves KG_REAL kg and UD_REAL pieces with
                                            ' tara 0. The customer code is the destination. The
                                            ' first line that fails stops the loop and False
                                            ' is returned.
                                            If Not ComprobarMovAlmacenSaldos(Tipo, drlin(0).ToString, 0, _core.dbE.A_Double(drlin(1)), CodTercero, _core.dbE.A_Integer(drlin(2)), "", CodPedido, tablaAlb, CodTercero) Then Return False
                                        Next
                                    End If
                                ' V_EXPORTAR has nothing to record and falls through to return
                                ' True.
                                Case "V_EXPORTAR"
                                Case Else
                            End Select
                        Else
                        End If
                        Return True

                    Catch ex As Exception
                        ' Any exception is shown to the user and reported as False. Lines recorded
                        ' before it remain stored.
                        Util.MostrarError(ex)
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Records one stock movement for a document line. On V_CERRAR with the saldos
                ''' option active, the line is moved out of the configured origin warehouse into
                ''' OrigenDestino through NuevoMovAlmacen with type VT.
                ''' </summary>
                Public Function ComprobarMovAlmacenSaldos(ByVal Tipo As String, ByVal Articulo As String, ByVal Tara As Double, ByVal Neto As Double, ByVal OrigenDestino As String, ByVal Piezas As Integer, ByVal Lote As String, ByVal Pedido As String, ByVal Albaran As String, ByVal Tercero As String) As Boolean
                    Try

                        Select Case Tipo
                            Case "V_CERRAR"
                                ' The AlmSaldosActivar flag is checked again here, so direct
                                ' callers that bypass ComprobarMovAlmacenAlbVenta also record
                                ' nothing while it is off.
                                Dim AlmSaldosActivar As Boolean = (_core.ParametroConfiguracion("AlmSaldosActivar").A_Integer <> 0)
                                If AlmSaldosActivar Then
                                    ' The origin is always the single warehouse named by the
                                    ' AlmSaldosOrigen parameter, whatever the article or document.
                                    Dim almacenOri As String = _core.ParametroConfiguracion("AlmSaldosOrigen")
                                    Dim res As String = NuevoMovAlmacen(Articulo, Tara, Neto, almacenOri, OrigenDestino, Piezas, Lote, Pedido, Albaran, Tercero, "VT")
                                    ' NuevoMovAlmacen signals failure with an empty Id, so any
                                    ' non-empty Id counts as success.
                                    If res <> "" Then
                                        Return True
                                    Else
                                        Return False
                                    End If

                                Else
                                    Return True
                                End If

                            Case "V_EXPORTAR"
                                Return True

                            ' Unknown types interrupt the user with a message box and return False
                            ' without recording anything.
                            Case Else
                                MsgBox("Error dando movimiento de almacen " & Tipo)
                                Return False
                        End Select


                    Catch ex As Exception
                        Util.MostrarError(ex)
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Adds pieces and kg to the balance of an article in a location (TB_ALM_SALDOS), creating
                ''' the row the first time. Negative amounts take them out.
                ''' </summary>
                Private Function CambiaSaldoAlmacen(codArticulo As String, ubicacion As String, piezas As Integer, neto As Double, id As String) As Boolean
                    Dim condicion As String = "UBICACION=" & _core.dbE.SQL.PonComillas(ubicacion) & " AND COD_ARTICULO=" & _core.dbE.SQL.PonComillas(codArticulo)
                    ' Reads the current pieces and net kg for the location and article pair.
                    Dim v() As Object = _core.dbE.DimeValorCampos("SELECT PIEZAS,KG_NETO FROM TB_ALM_SALDOS WHERE " & condicion)
                    ' With no existing row, the amounts are inserted as they are. A first movement
                    ' out of a location therefore creates a row with negative pieces and kg.
                    If v Is Nothing Then
                        Return _core.dbE.NuevoRegistro("TB_ALM_SALDOS", {"UBICACION", "COD_ARTICULO", "PIEZAS", "KG_NETO"}, {ubicacion, codArticulo, piezas, neto}) <> 0
                    End If
                    ' Otherwise the amounts are added to the stored values. Example: 10 pieces and
                    ' 50 kg with piezas -2 and neto -8.5 become 8 and 41.5.
                    Return _core.dbE.Actualizar("TB_ALM_SALDOS", condicion, {"PIEZAS", "KG_NETO"}, {_core.dbE.A_Integer(v(0)) + piezas, _core.dbE.A_Double(v(1)) + neto})
                End Function


                ''' <summary>
                ''' Stores one TB_ALM_MOV movement from Origen to Destino and shifts the pieces and
                ''' kg between the two locations. It returns the movement Id, or an empty string
                ''' after a message box or error display on failure.
                ''' </summary>
                Public Function NuevoMovAlmacen(ByVal Articulo As String, ByVal Tara As Double, ByVal Neto As Double, ByVal Origen As String, ByVal Destino As String, ByVal Piezas As Integer, ByVal Lote As String, Optional ByVal Pedido As String = "", Optional ByVal Albaran As String = "", Optional ByVal Tercero As String = "", Optional ByVal TipoMov As String = "", Optional ByRef FechaMov As Date = #12:00:00 AM#, Optional ByRef Id As String = "") As String
                    Try
                        ' A caller-supplied Id is reused as it is. Otherwise a number is drawn
                        ' from the MA counter for the company, delegation and current year, and
                        ' written back to the caller through the ByRef Id.
                        If Id = "" Then
                            Dim numero As Integer = _core.Empresa.Contadores.DimeNumero("MA", "MA", _core.Sistema.Empresa.Codigo, _core.Sistema.Empresa.Delegacion, Format(_core.DimeFecha, "yyyy"))
                            If numero > 0 Then
                                ' The number is zero-padded to seven digits. Example: counter
                                ' value 42 gives "MA-0000042".
                                Id = "MA-" & Format(numero, "0000000")
                            Else
                                MsgBox("Contador INCORRECTO")
                                Return ""
                            End If
                        End If

                        Dim Fecha As Date
                        ' The default Date value means no date was given, so the movement takes
                        ' the application date from _core.DimeFecha.
                        If FechaMov = #12:00:00 AM# Then
                            Fecha = _core.DimeFecha
                        Else
                            Fecha = FechaMov
                        End If
                        ' NuevoRegistro takes the record as one tab-separated string of
                        ' alternating column names and already formatted values, so the order must
                        ' stay name, value, name, value.
                        Dim Sql As String = "ID" & vbTab & _core.dbE.SQL.PonComillas(Id)
                        Sql = Sql & vbTab & "FECHA" & vbTab & _core.dbE.SQL.A_Fecha(Fecha, True)
                        Sql = Sql & vbTab & "COD_ARTICULO" & vbTab & _core.dbE.SQL.PonComillas(Articulo)

                        Sql = Sql & vbTab & "TARA" & vbTab & _core.dbE.SQL.A_Numero(Tara)
                        Sql = Sql & vbTab & "NETO" & vbTab & _core.dbE.SQL.A_Numero(Neto)
                        Sql = Sql & vbTab & "ORIGEN" & vbTab & _core.dbE.SQL.PonComillas(Origen)
                        Sql = Sql & vbTab & "DESTINO" & vbTab & _core.dbE.SQL.PonComillas(Destino)
                        Sql = Sql & vbTab & "PIEZAS" & vbTab & _core.dbE.SQL.A_Numero(Piezas)
                        Sql = Sql & vbTab & "LOTE" & vbTab & _core.dbE.SQL.PonComillas(Lote)
                        Sql = Sql & vbTab & "PEDIDO" & vbTab & _core.dbE.SQL.PonComillas(Pedido)
                        Sql = Sql & vbTab & "FECHA_CREA" & vbTab & _core.dbE.SQL.A_Fecha(Now, True)
                        Sql = Sql & vbTab & "USUARIO" & vbTab & _core.dbE.SQL.PonComillas(_core.Identificacion.Usuario.Codigo)
                        Sql = Sql & vbTab & "ALBARAN" & vbTab & _core.dbE.SQL.PonComillas(Albaran)
                        Sql = Sql & vbTab & "TERCERO" & vbTab & _core.dbE.SQL.PonComillas(Tercero)
                        Sql = Sql & vbTab & "TIPO_MOV" & vbTab & _core.dbE.SQL.PonComillas(TipoMov)
                        ' The destination is credited before the origin is debited. The Id is
                        ' returned once the movement row is stored, and the two balance changes do
                        ' not affect the return value.
                        If _core.dbE.NuevoRegistro("TB_ALM_MOV", Sql) Then
                            CambiaSaldoAlmacen(Articulo, Destino, Piezas, Neto, Id)
                            CambiaSaldoAlmacen(Articulo, Origen, -Piezas, -Neto, Id)
                            Return Id
                        Else
                            MsgBox("Error grabando mov almacen")
                            Return ""
                        End If
                    Catch ex As Exception
                        ' Exceptions are displayed to the user and mapped to the same empty-string
                        ' result used for other failures.
                        Util.MostrarError(ex)
                        Return ""
                    End Try
                End Function


            End Class


        End Class

    End Class


End Class
