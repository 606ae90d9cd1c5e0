' Fills list views with stock listings and exchanges data with a second database through stored
' procedures named p_host_*. Each Host export builds one T-SQL batch that declares @answer and
' @messagecode, runs the procedure with both as outputs, then selects them. It treats @answer = 1
' as success; otherwise it turns @messagecode into text that goes to a message box, or to a
' FListaMensajes log when one is passed. Connections come from ConectarBBDD and can be passed
' ByRef so a caller reuses one connection across calls. Stock and production figures are read from
' local tables KJ_ExportStoreDetail and KJ_ExportProductionStatistics, and the second of these is
' rebuilt from the remote procedure.
Imports CalriRia.__Core.__Datos.__Tablas
Imports CalriRia.__Core.__Datos
Imports SW

Namespace StrTrazabilidad.StrT
Partial Public Class Datos
    Partial Public Class Almacen
        Partial Friend Class KJ

            ''' <summary>
            ''' Dispatches on TipoListado: "KJ" goes to Host.ExportStoreDetail, which also gets the
            ''' sort fields, and "STR" goes to RellenarListadoStr. Any other type leaves the Select
            ''' without a Return, and so does an exception reported through MostrarError, so the
            ''' function gives False, the Boolean default.
            ''' </summary>
            Public Shared Function RellenarListadoAlmacen(LV As ListView, TipoListado As String, Agrupado As Boolean, Filtro As String, CamposOrden As String) As Boolean
                Try
                    Select Case TipoListado
                        Case "KJ"
                            Return Host.ExportStoreDetail(LV, Agrupado, Filtro, CamposOrden)
                        Case "STR"
                            Return RellenarListadoStr(LV, Agrupado, Filtro)
                        Case Else

                    End Select
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Builds one SELECT joining ELEM_RECEPCION (P) to ARTICULOS (A) on article code, keeps
            ''' only rows in location 'KJ' that have no FECHA_ENTRADA, and loads the result into LV.
            ''' Returns True once the fill call returns; an exception is reported and gives False.
            ''' </summary>
            Public Shared Function RellenarListadoStr(ByRef LV As ListView, Agrupado As Boolean, Filtro As String) As Boolean
                Try
                    Dim SQL As String
                    Dim Campos As String = ""
                    Dim CamposGroup As String = ""
                    Dim CamposOrden As String = ""

                    Dim Tabla As String
                    Dim Where As String

                    ' The join is written as a comma list of tables with its condition in the
                    ' WHERE, so the join condition and the extra filters share one clause.
                    Tabla = "ELEM_RECEPCION P,ARTICULOS A "
                    Where = "A.COD_ARTICULO=P.COD_ARTICULO"
                    Where &= " AND P.COD_UBICACION='KJ'"
                    Where &= " AND P.FECHA_ENTRADA IS NULL "

                    ' Grouped mode gives one row per article: Cajas counts element IDs, Uds sums
                    ' NUM_BULTOS and Neto sums NetoDestino. For example, three elements of one
                    ' article with 2, 3 and 5 bundles give a single row with Cajas 3 and Uds 10.
                    ' Ungrouped mode lists every element with its own ID.
                    If Agrupado Then
                        Campos = "P.COD_ARTICULO,A.NOMBRE,COUNT(P.ID) AS Cajas,SUM(P.NUM_BULTOS) AS Uds,SUM(P.NetoDestino) AS Neto"
                        ' The GROUP BY columns must be exactly the non-aggregated columns of the
                        ' grouped select, or the database rejects the query.
                        CamposGroup = "P.COD_ARTICULO,A.NOMBRE"
                    Else
                        Campos = "P.ID,P.COD_ARTICULO,A.NOMBRE,P.NUM_BULTOS AS Uds,P.NetoDestino AS Neto"
                    End If

                    SQL = "SELECT " & Campos
                    SQL &= " FROM " & Tabla
                    ' Filtro is appended straight after the fixed conditions with no connector
                    ' added, so a non-empty filter has to start with its own operator, e.g. " AND
                    ' P.COD_ARTICULO='100'".
                    SQL &= " WHERE " & Where & Filtro
                    ' CamposGroup stays "" in ungrouped mode, so GROUP BY is added only when
                    ' Agrupado is True.
                    If CamposGroup <> "" Then SQL &= " GROUP BY " & CamposGroup
                    If CamposOrden <> "" Then SQL &= " ORDER BY " & CamposOrden

                    _Sesion.Db.LV_Rellenar(LV, SQL, Nothing, Nothing, True, 0, True, False)

                    Return True
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            Partial Public Class Host
                Public Shared Function ExportarArticulo(CodArticulo As String, Optional ByRef KJ_BBDD As __DB = Nothing, Optional ByRef FLog As sw.FListaMensajes = Nothing) As Boolean
                    Try
                        Dim SQL As String
                        ' The article code is quoted by the session database's helper because this
                        ' lookup runs locally, before any remote connection is made.
                        SQL = "SELECT KJ_ProductID,Nombre,Familia FROM ARTICULOS WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                        Dim Campos() As Object = _Sesion.Db.DimeValorCampos(SQL)
                        ' An article with no row in ARTICULOS ends here with False and no message.
                        If Campos Is Nothing Then Exit Function

                        Dim ProductID As String = Campos(0).ToString
                        Dim Nombre As String = Campos(1).ToString
                        Dim Familia As String = Campos(2).ToString
                        ' ProductID is checked before the name, and the first failing check is the
                        ' one reported. Familia is not checked and is sent even when empty.
                        If ProductID = "" Then
                            Dim Txt As String = "El artículo " & CodArticulo & " no tiene asignado ProductId de KJ"
                            If FLog Is Nothing Then
                                MsgBox(Txt)
                            Else
                                FLog.NuevaLinea(Txt)
                            End If
                            Exit Function
                        End If
                        If Nombre = "" Then
                            Dim TXT As String = "El artículo " & CodArticulo & " no tiene nombre"
                            If FLog Is Nothing Then
                                MsgBox(TXT)
                            Else
                                FLog.NuevaLinea(TXT)
                            End If
                            Exit Function
                        End If

                        ' OrElse keeps Conectar from being called on Nothing. A passed connection
                        ' is kept when its Conectar call returns True; otherwise ConectarBBDD
                        ' fills the ByRef variable.
                        If KJ_BBDD Is Nothing OrElse KJ_BBDD.Conectar = False Then
                            If ConectarBBDD(KJ_BBDD) = False Then
                                If FLog Is Nothing Then
                                    MsgBox("Error conectando a bbdd KJ")
                                Else
                                    FLog.NuevaLinea("Error conectando a bbdd KJ")
                                End If
                                Return False
                            End If
                        End If

                        Dim Txt2 As String = ""

                        SQL = "declare @answer int"
                        SQL &= vbNewLine & "declare @messagecode int"
                        ' Arguments in order: quoted ProductID, name and family, then fixed
                        ' literal values that are the same for every product, then the two output
                        ' variables.
                        SQL &= vbNewLine & "exec p_host_ImportProduct " & KJ_BBDD.SQL.PonComillas(ProductID) _
                            & "," & KJ_BBDD.SQL.PonComillas(Nombre) _
                            & "," & KJ_BBDD.SQL.PonComillas(Familia) _
                            & ",10,0,0,0,0,0,0,@answer output, @messageCode output"
                        ' The closing select turns the two outputs into one row, so
                        ' DimeValorCampos returns the answer as Campos(0) and the message code as
                        ' Campos(1).
                        SQL &= vbNewLine & "select @answer,@messagecode"

                        Campos = KJ_BBDD.DimeValorCampos(SQL)
                        If Campos Is Nothing Then
                            If FLog Is Nothing Then
                                MsgBox("No hay respuesta")
                            Else
                                FLog.NuevaLinea("No hay respuesta")
                            End If
                            Exit Function
                        End If
                        Dim Resp As Integer = KJ_BBDD.A_Integer(Campos(0))
                        If Resp = 1 Then
                            Return True
                        Else
                            ' On failure the message code replaces the answer in Resp. Codes 900
                            ' to 904 get text; any other code leaves Txt empty, so only the number
                            ' is shown. The message box also shows the whole batch to help
                            ' diagnosis.
                            Resp = KJ_BBDD.A_Integer(Campos(1))
                            Dim Txt As String = ""
                            Select Case Resp
                                Case 900
                                    Txt = "El ProductId no es numérico"
                                Case 901
                                    Txt = "ProductId inválido"
                                Case 902
                                    Txt = "Nombre inválido"
                                Case 903
                                    Txt = "Grupo inválido"
                                Case 904
                                    Txt = "Unidades no válidas"
                            End Select
                            If FLog Is Nothing Then
                                MsgBox(Txt & vbNewLine & Resp & vbNewLine & SQL)
                            Else
                                FLog.NuevaLinea("Error exportando producto " & Resp & " " & Txt)
                            End If
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Creates a process order on the remote database and returns the order number
                ''' used, or "" on any failure. It always opens its own connection. When Order is
                ''' empty, a number is drawn from the counter "KJ"/"OR" for the company, branch and
                ''' current year and padded to nine digits, e.g. 1234 becomes "000001234".
                ''' </summary>
                Public Shared Function IniciarExpedicion(Order As String, Resource As String, Estado As Integer, BatchName As String, Optional Prioridad As Integer = 1, Optional Descripcion As String = "", Optional ByRef FLog As sw.FListaMensajes = Nothing) As String
                    Try
                        Dim Error1 As String = ""

                        Dim KJ_BBDD As __DB = Nothing
                        If ConectarBBDD(KJ_BBDD) = False Then
                            Error1 = "** FALLO ** Error conectando con KJ"
                            If Not FLog Is Nothing Then
                                FLog.NuevaLinea(Error1)
                            Else
                                MsgBox(Error1)
                            End If
                            Return ""
                        End If

                        Dim Tipo As Integer
                        Dim Modo As Integer
                        Dim SQL As String
                        Dim Resultado As Long
                        Dim Numero As Integer

                        If Order = "" Then
                            Numero = _ST.Core.Empresa.Contadores.DimeNumero("KJ", "OR", _ST.Core.Sistema.Empresa.Codigo, _ST.Core.Sistema.Empresa.Delegacion, Format(_ST.Core.Fecha, "yyyy"), False, False, -1)
                            ' A counter result of zero or less counts as failure, so no order is
                            ' sent without a number.
                            If Numero > 0 Then
                                Order = Format(Numero, "000000000")
                            Else
                                Error1 = "** FALLO ** Error obteniendo ProcessOrderID"
                                If Not FLog Is Nothing Then
                                    FLog.NuevaLinea(Error1)
                                Else
                                    MsgBox(Error1)
                                End If
                                Return ""
                            End If
                        End If

                        Tipo = 0
                        Modo = 0

                        SQL = "declare @answer int"
                        SQL &= vbNewLine & "declare @messagecode int"
                        ' Arguments in order: quoted order, status, resource, type, priority,
                        ' mode, quoted description, the current date twice, 0, NULL, quoted batch
                        ' name, outputs. Resource is concatenated without quotes, so it has to be
                        ' valid as a bare SQL literal such as a number.
                        SQL &= vbNewLine & "exec p_host_ImportProcessOrder " & KJ_BBDD.SQL.PonComillas(Order) _
                            & "," & Estado.ToString _
                            & "," & Resource _
                            & "," & Tipo.ToString _
                            & "," & Prioridad.ToString _
                            & "," & Modo _
                            & "," & KJ_BBDD.SQL.PonComillas(Descripcion) _
                            & "," & KJ_BBDD.SQL.A_Fecha(_ST.Core.Fecha, False) _
                            & "," & KJ_BBDD.SQL.A_Fecha(_ST.Core.Fecha, False) _
                            & ",0,NULL," & KJ_BBDD.SQL.PonComillas(BatchName) _
                            & ",@answer output, @messageCode output"
                        SQL &= vbNewLine & "select @answer,@messagecode"

                        Dim Campos() As Object = KJ_BBDD.DimeValorCampos(SQL)
                        ' OrElse stops Campos(0) from being read on a null array. For the same
                        ' reason the message code is appended only when a row came back.
                        If Campos Is Nothing OrElse KJ_BBDD.A_Integer(Campos(0)) <> 1 Then
                            Error1 = "** FALLO ** Error creando ProcessOrder " & Order
                            If Campos IsNot Nothing Then Error1 &= " " & KJ_BBDD.A_Integer(Campos(1))
                            If Not FLog Is Nothing Then
                                FLog.NuevaLinea(Error1)
                            Else
                                MsgBox(Error1)
                            End If
                            Return ""
                        End If

                        Return Order
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                        Return ""
                    End Try
                End Function

                Public Shared Function GenerarLineaExpedicion(Order As String, Resource As String, Linea As Integer, ProductId As String, Cantidad As Double, Uds As Integer, Lote As String, Optional ByRef FLog As sw.FListaMensajes = Nothing) As Boolean
                    Try
                        Dim Campos() As Object
                        Dim SQL As String
                        Dim Error1 As String = ""

                        Dim KJ_BBDD As __DB = Nothing
                        If ConectarBBDD(KJ_BBDD) = False Then
                            Exit Function
                        End If

                        SQL = "declare @answer int"
                        SQL &= vbNewLine & "declare @messagecode int"
                        ' Arguments in order: quoted order, line number, resource (unquoted),
                        ' quoted ProductId, fixed literals, Cantidad formatted by A_Numero,
                        ' further fixed zeros and NULLs, quoted lot, NULL and 0, then the outputs.
                        SQL &= vbNewLine & "exec p_host_ImportProcessOrderDetail " & KJ_BBDD.SQL.PonComillas(Order) _
                            & "," & Linea & "," & Resource & "," & _Sesion.Db.SQL.PonComillas(ProductId) _
                            & ",4,10,0," & _Sesion.Db.SQL.A_Numero(Cantidad) & ",0,0,0,0,0,NULL,NULL,NULL,NULL," & _Sesion.Db.SQL.PonComillas(Lote) & ",NULL,0" _
                            & ",@answer output, @messageCode output"
                        SQL &= vbNewLine & "select @answer,@messagecode"

                        Campos = KJ_BBDD.DimeValorCampos(SQL)
                        If Campos Is Nothing Then
                            MsgBox("No hay respuesta")
                            Exit Function
                        End If
                        Dim Resp As Integer = KJ_BBDD.A_Integer(Campos(0))
                        If Resp = 1 Then
                            Return True
                        Else

                            Resp = KJ_BBDD.A_Integer(Campos(1))
                            Dim Txt As String = ""
                            ' Codes 931 to 938 get text; any other code is reported by number
                            ' only.
                            Select Case Resp
                                Case 931
                                    Txt = "ProcessOrder ID falta o invalido"
                                Case 932
                                    Txt = "Falta nº línea"
                                Case 933
                                    Txt = "Falta ProductId"
                                Case 934
                                    Txt = "Falta TypeId o inválido"
                                Case 935
                                    Txt = "Falta PriorityId o inválido"
                                Case 936
                                    Txt = "Cantidades negativas"
                                Case 937
                                    Txt = "Falta Resource o inválido"
                                Case 938
                                    Txt = "Falta ContainerType o inválido"
                            End Select
                            If FLog Is Nothing Then
                                MsgBox(Txt & vbNewLine & Resp & vbNewLine & SQL)
                            Else
                                FLog.NuevaLinea("Error solicitando línea " & Resp & " " & Txt)
                            End If

                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Totals the stock of one local article from KJ_ExportStoreDetail, optionally
                ''' filtered by lot. Outputs are reset to zero first, so a False result leaves zero
                ''' quantity and units. Returns True only when the article maps to a non-empty
                ''' remote code and the query returns at least one row.
                ''' </summary>
                Public Shared Function CalculaCantidadEnAlmacen(CodArticulo As String, Lote As String, ByRef RespCantidad As Double,
                                                                ByRef RespUds As Integer, ByRef RespCodKJ As String, Optional ByRef RespKJLocation As String = "", Optional RecalcularAlmacen As Boolean = False, Optional ByRef LoteExistencias As String = "") As Boolean
                    Try
                        RespCantidad = 0
                        RespUds = 0

                        Dim KJ_BBDD As __DB = Nothing
                        If ConectarBBDD(KJ_BBDD) = False Then
                            Exit Function
                        End If

                        ' When asked, the local detail table is refreshed through the open remote
                        ' connection before it is read.
                        If RecalcularAlmacen Then RellenaStoreDetail(KJ_BBDD)

                        ' Maps the local article code to its remote ProductID and also fills
                        ' RespKJLocation. An empty code skips the query and returns False.
                        RespCodKJ = DimeCodArticuloKj(CodArticulo, RespKJLocation)
                        If RespCodKJ <> "" Then
                            Dim SQL As String = "SELECT SUM(Amount) AS Cantidad,SUM(Pieces) AS Piezas,BatchName"
                            SQL &= " FROM KJ_ExportStoreDetail"
                            SQL &= " WHERE ProductID=" & KJ_BBDD.SQL.PonComillas(RespCodKJ)
                            If Lote <> "" Then
                                ' Lote goes to DimeFiltroSucesivo with ";" as separator, and the
                                ' condition it returns is appended to the WHERE clause.
                                SQL &= KJ_BBDD.SQL.DimeFiltroSucesivo("", "BatchName", Lote, False, False, ";")
                            End If
                            SQL &= " GROUP BY BatchName"
                            SQL &= " ORDER BY BatchName DESC"
                            ' The table is read through the session database even though the
                            ' ProductID was quoted with the remote connection's helper.
                            Dim Dt As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
                            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                                Exit Function
                            End If
                            ' Each lot group adds to the totals and overwrites LoteExistencias, so
                            ' it ends as the last lot in descending order. Example: lots "L2"
                            ' (5.0, 2 pieces) and "L1" (3.5, 1 piece) give RespCantidad 8.5,
                            ' RespUds 3 and LoteExistencias "L1".
                            For Each Rw As DataRow In Dt.Rows
                                RespCantidad += _Sesion.Db.A_Double(Rw(0))
                                RespUds += _Sesion.Db.A_Integer(Rw(1))
                                LoteExistencias = Rw(2).ToString
                            Next
                            Return True
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

                ''' <summary>
                ''' Rebuilds the production statistics table and, when that succeeds, shows
                ''' "Statistics OK". The result is always False because no Return is reached.
                ''' Exceptions are caught without any report.
                ''' </summary>
                Public Shared Function GeneraPackingList() As Boolean
                    Try

                        Dim KJ_BBDD As __DB = Nothing
                        If RellenaExportProductionStatistics(KJ_BBDD) Then
                            SW.Util.DarMensaje("Statistics OK")
                            Dim Dt As DataTable
                            Dim SQL As String

                            SQL = "SELECT ProductId,Amount,BatchName,ProductionDate,RegistrationDate,ProcessOrderId"
                            SQL &= " FROM KJ_ExportProductionStatistics"

                        End If
                    Catch ex As Exception

                    End Try
                End Function

                ''' <summary>
                ''' Reads the rows returned by p_Host_ExportProductionStatistics on the remote
                ''' connection and copies them into a freshly created local table of the same name
                ''' prefix. A passed connection is reused; otherwise one is opened, and a failed
                ''' connect returns False. Returns True after every row has been inserted.
                ''' </summary>
                Public Shared Function RellenaExportProductionStatistics(Optional ByRef KJ_BBDD As __DB = Nothing) As Boolean
                    Try
                        Dim SQL As String
                        Dim Dt As DataTable

                        If KJ_BBDD Is Nothing Then
                            If ConectarBBDD(KJ_BBDD) = False Then Exit Function
                        End If
                        ' The remote rows are read before the local table is dropped. If this read
                        ' throws, the existing local table is left as it was.
                        Dt = KJ_BBDD.DataTable("p_Host_ExportProductionStatistics", Nothing, "Table", False)

                        ' The table is dropped and recreated on every call, so it holds only the
                        ' latest snapshot and its identity IDs start again at 1.
                        SQL = "DROP TABLE KJ_ExportProductionStatistics"
                        _Sesion.Db.EjecutarSql(SQL, False)

                        SQL = "CREATE TABLE KJ_ExportProductionStatistics"
                        SQL &= "(ID INT NOT NULL IDENTITY (1, 1)"
                        SQL &= ",ProcessCell varchar(50)"
                        SQL &= ",Resource varchar(10)"
                        SQL &= ",ProcessOrderID varchar(10)"
                        SQL &= ",ProcessOrderDescription varchar(255)"
                        SQL &= ",CarrierName varchar(32)"
                        SQL &= ",CarrierType varchar(20)"
                        SQL &= ",ProductID varchar(10)"
                        SQL &= ",ProductName varchar(50)"
                        SQL &= ",Amount float"
                        SQL &= ",Pieces int"
                        SQL &= ",BatchName varchar(20)"
                        SQL &= ",Sortgroup varchar(20)"
                        SQL &= ",OperationType int"
                        SQL &= ",ProductionDate Datetime"
                        SQL &= ",RegistrationDate Datetime"
                        SQL &= ",FromProcessCell varchar(50)"
                        SQL &= ",ToProcessCell varchar(50)"
                        SQL &= ",EventDate Datetime"

                        ' ID is an identity column and the clustered primary key, so inserts leave
                        ' it out and the database numbers the rows.
                        SQL &= ",CONSTRAINT PK_KJ_ExportProductionStatistics PRIMARY KEY CLUSTERED (ID)"

                        SQL &= ") ON [PRIMARY]"

                        _Sesion.Db.EjecutarSql(SQL, False)

                        For Each Rw As DataRow In Dt.Rows
                            ' Each insert starts from an empty column/value template, and
                            ' ColocarCampoINSERT adds one column and value per call. The last
                            ' argument is True for text columns and False for values already
                            ' formatted as numbers or dates.
                            SQL = "INSERT INTO KJ_ExportProductionStatistics () VALUES ()"
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ProcessCell", Rw.Item("ProcessCell").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "Resource", Rw.Item("Resource").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ProcessOrderID", Rw.Item("ProcessOrderID").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ProcessOrderDescription", Rw.Item("ProcessOrderDescription").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CarrierName", Rw.Item("CarrierName").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "CarrierType", Rw.Item("CarrierType").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ProductID", Rw.Item("ProductID").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ProductName", Rw.Item("ProductName").ToString, True)
                            ' Amount goes through A_Double and then A_Numero, so the number is
                            ' written in the form the SQL helper produces rather than by local
                            ' ToString.
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "Amount", _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(Rw.Item("Amount"))), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "Pieces", Rw.Item("Pieces").ToString, False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "BatchName", Rw.Item("BatchName").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "SortGroup", Rw.Item("SortGroup").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "OperationType", Rw.Item("OperationType").ToString, False)
                            ' CType on a DBNull date throws. That sends control to the catch and
                            ' returns False, and rows inserted before it stay in the new table.
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ProductionDate", _Sesion.Db.SQL.A_Fecha(CType(Rw.Item("ProductionDate"), Date), False), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "RegistrationDate", _Sesion.Db.SQL.A_Fecha(CType(Rw.Item("RegistrationDate"), Date), False), False)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "FromProcessCell", Rw.Item("FromProcessCell").ToString, True)
                            SQL = _Sesion.Db.SQL.ColocarCampoINSERT(SQL, "ToProcessCell", Rw.Item("ToProcessCell").ToString, True)

                            _Sesion.Db.EjecutarSql(SQL, False)
                        Next
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function
            End Class
        End Class
    End Class
End Class
End Namespace
