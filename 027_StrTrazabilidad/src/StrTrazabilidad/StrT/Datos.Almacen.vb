' Provides warehouse, counter, branch and master-record helpers over the session database
' `_Sesion.Db`, with errors shown through `SW.Util.MostrarError` and turned into False, Nothing or
' "". The KJ.Host methods connect to a second database through `ConectarBBDD`, read a stored
' procedure there and rebuild a matching local table (KJ_ExportProduced or KJ_ExportStoreDetail)
' from its rows. `ExportStoreDetail` refills the local table first and only then queries it joined
' to ARTICULOS, and its ListView overload renders that result. The other classes open forms, run
' configured file templates, list counters, read the current company and branch row, or insert a
' permission-checked master record.
Option Strict Off
Option Explicit On

Imports SL.DB
Imports SL.DB.Sql
Imports SW
Imports StrExtensiones.Extensiones
Imports StrLib.Lib
Imports StrTrazabilidad.ModGlobal

Namespace StrTrazabilidad.StrT

    Partial Public Class Datos

#Region "Almacén"

        Partial Public Class Almacen

            Partial Friend Class KJ
                Partial Public Class Host

#Region "Rellenar Export Produced (Método antiguo)"

                    ''' <summary>
                    ''' Reads p_Host_ExportProduced and copies every row into a rebuilt
                    ''' KJ_ExportProduced. When `KJ_BBDD` is Nothing, `ConectarBBDD` opens it, and
                    ''' the caller receives the connection because the parameter is ByRef. Returns
                    ''' True after the last insert, and False if the connection fails or anything
                    ''' throws.
                    ''' </summary>
                    Public Shared Function RellenaExportProduced(Optional ByRef KJ_BBDD As SW.__DB = Nothing) As Boolean
                        Try
                            If KJ_BBDD Is Nothing Then
                                If Not ConectarBBDD(KJ_BBDD) Then Return False
                            End If

                            ' The source is read before anything is dropped, so an exception here
                            ' reaches the Catch while the previous local table is still intact.
                            Dim RS As DataTable = KJ_BBDD.DataTable("p_Host_ExportProduced", Nothing, "Table", False)
                            Dim Sql As String

                            ' Dropping and recreating empties the table each run and restarts the
                            ' IDENTITY ID at 1, so the table only ever holds the latest import.
                            Sql = "DROP TABLE KJ_ExportProduced"
                            _Sesion.Db.EjecutarSql(Sql, False)
                            Sql = "CREATE TABLE KJ_ExportProduced"
                            Sql &= "(ID INT NOT NULL IDENTITY (1, 1)"
                            Sql &= ",ProcessOrderID varchar(10)"
                            Sql &= ",StateId int"
                            Sql &= ",ProductID varchar(10)"
                            Sql &= ",Amount float"
                            Sql &= ",Pieces int"
                            Sql &= ",Carriers int"
                            Sql &= ",OperationType int"
                            Sql &= ",EventDate Datetime"
                            Sql &= ",BatchName varchar(20)"
                            'CAMPOS
                            Sql &= ",CONSTRAINT PK_KJ_ExportProduced PRIMARY KEY CLUSTERED (ID)"
                            Sql &= ") ON [PRIMARY]"
                            _Sesion.Db.EjecutarSql(Sql, False)

                            For Each R0 As DataRow In RS.Rows
                                ' Each statement starts from empty column and value lists, and
                                ' `ColocarCampoINSERT` adds one pair per call. True is passed for
                                ' the varchar columns and False for numbers and dates already
                                ' formatted as SQL text.
                                Sql = "INSERT INTO KJ_ExportProduced () VALUES ()"
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ProcessOrderID", R0("ProcessOrderID").ToString, True)
                                ' The source column State is stored under the local name StateId.
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "StateId", R0("State").ToString, False)
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ProductID", R0("ProductID").ToString, True)
                                ' Amount is converted with A_Double and then written as SQL number
                                ' text by A_Numero, rather than copying the raw cell.
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Amount", _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(R0("Amount"))), False)       'NO COMPRUEBO QUE SEA NUMÉRICO
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Pieces", R0("Pieces").ToString, False)
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Carriers", R0("Carriers").ToString, False)
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "OperationType", R0("OperationType").ToString, False)    'NO COMPRUEBO QUE SEA NUMÉRICO
                                ' When EventDate is not a date, the column is left out of the
                                ' INSERT and stays NULL, which the nullable column allows.
                                If IsDate(R0("EventDate")) Then
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EventDate", _Sesion.Db.SQL.A_Fecha(CDate(R0("EventDate")), False), False)
                                End If
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "BatchName", R0("BatchName").ToString, True)

                                ' Rows are inserted one statement at a time. If an exception stops
                                ' the loop, the rows already inserted stay and the function
                                ' returns False.
                                _Sesion.Db.EjecutarSql(Sql, False)
                            Next

                            Return True
                        Catch ex As Exception
                            SW.Util.MostrarError(ex, "")
                        End Try
                        Return False
                    End Function

#End Region

#Region "Rellenar StoreDetail"

                    ''' <summary>
                    ''' Same rebuild-and-copy pattern as RellenaExportProduced, using
                    ''' p_Host_ExportStoreDetail and KJ_ExportStoreDetail. On an exception the
                    ''' function ends with its default value, False.
                    ''' </summary>
                    Public Shared Function RellenaStoreDetail(Optional ByRef KJ_BBDD As SW.__DB = Nothing) As Boolean
                        Try
                            If KJ_BBDD Is Nothing Then
                                If Not ConectarBBDD(KJ_BBDD) Then Return False
                            End If

                            Dim RS As DataTable = KJ_BBDD.DataTable("p_Host_ExportStoreDetail", Nothing, "Table", False)
                            Dim Sql As String

                            Sql = "DROP TABLE KJ_ExportStoreDetail"
                            _Sesion.Db.EjecutarSql(Sql, False)
                            Sql = "CREATE TABLE KJ_ExportStoreDetail"
                            Sql &= "(ID INT NOT NULL IDENTITY (1, 1)"
                            Sql &= ",StoreID int"
                            Sql &= ",Location varchar(25)"
                            Sql &= ",CarrierName varchar(32)"
                            Sql &= ",ProductID varchar(10)"
                            Sql &= ",BatchName VARCHAR(20)"
                            Sql &= ",Amount float"
                            Sql &= ",Pieces int"
                            Sql &= ",EventDate Datetime"
                            Sql &= ",CONSTRAINT PK_KJ_ExportStoreDetail PRIMARY KEY CLUSTERED (ID)"
                            Sql &= ") ON [PRIMARY]"
                            _Sesion.Db.EjecutarSql(Sql, False)

                            For Each R0 As DataRow In RS.Rows
                                Sql = "INSERT INTO KJ_ExportStoreDetail () VALUES ()"
                                ' The source column is read as STOREID and written as StoreID.
                                ' DataRow lookups by name ignore case, so either spelling of the
                                ' source column is found.
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "StoreID", R0("STOREID").ToString, False)
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Location", R0("Location").ToString, True)
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "CarrierName", R0("CarrierName").ToString, True)
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "ProductID", R0("ProductID").ToString, True)
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "BatchName", R0("BatchName").ToString, True)

                                ' The Amount conversion is the same as in the produced export:
                                ' A_Double, then A_Numero.
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Amount", _Sesion.Db.SQL.A_Numero(_Sesion.Db.A_Double(R0("Amount"))), False)       'NO COMPRUEBO QUE SEA NUMÉRICO
                                Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "Pieces", R0("Pieces").ToString, False)
                                If IsDate(R0("EventDate")) Then
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, "EventDate", _Sesion.Db.SQL.A_Fecha(CDate(R0("EventDate")), False), False)
                                End If

                                _Sesion.Db.EjecutarSql(Sql, False)
                            Next

                            ' True means every source row was inserted. A failed connection
                            ' returns False before anything is dropped.
                            Return True
                        Catch ex As Exception
                            SW.Util.MostrarError(ex, "")
                        End Try
                    End Function

                    ''' <summary>
                    ''' Refreshes KJ_ExportStoreDetail and then queries it. With Agrupado, the rows
                    ''' are summed per product and batch; otherwise one row per stored carrier line
                    ''' is returned. Returns Nothing when the KJ connection cannot be opened or the
                    ''' query throws.
                    ''' </summary>
                    Public Shared Function ExportStoreDetail(ByVal Agrupado As Boolean, ByVal Filtro As String, ByVal CamposOrden As String, ByVal IncluirCodArticulo As Boolean) As DataTable
                        Try
                            Dim Sql As String
                            Dim CamposGroup As String = ""

                            'LO PRIMERO QUE HAGO ES RELLENAR LAS TABLAS
                            Dim KJ_BBDD As SW.__DB = Nothing
                            ' The KJ connection is local to this call and is only used for the
                            ' refill. The refill's Boolean result is ignored, so the query reads
                            ' the table as the refill left it.
                            If ConectarBBDD(KJ_BBDD) Then
                                RellenaStoreDetail(KJ_BBDD)         'VACIA Y RELLENA LA TABLA "KJ_ExportStoreDetail"

                                ' In grouped mode, CamposOrden must name grouped or aggregated
                                ' expressions. For example, "K.Location" would make SQL reject the
                                ' query, because Location is not in the GROUP BY.
                                If CamposOrden = "" Then CamposOrden = "K.ProductID"

                                'MONTO EL SQL DE LA CONSULTA
                                If Agrupado Then
                                    'AGRUPADO POR ARTICULO, LOTES
                                    Sql = "SELECT 'KJ' AS Almacén,K.ProductID"
                                    ' With IncluirCodArticulo, code and name come from the joined
                                    ' ARTICULOS row. Without it, ProductID is repeated as Código,
                                    ' and the name comes from a subquery that takes one article
                                    ' whose kj_productid matches.
                                    If IncluirCodArticulo Then
                                        Sql &= ",A.COD_ARTICULO as Código,A.Nombre"
                                    Else    'INCLUYO EL "TRADENUMBER" PORQUE NO EXISTE EL CÓDIGO DEL ARTÍCULO EN LA TABLA "ARTICULO"
                                        Sql &= ",K.ProductID Código,(select top 1 nombre from articulos where kj_productid=k.productid) as Nombre"
                                    End If
                                    Sql &= ",K.BatchName AS Lote,SUM(K.Amount) AS Cantidad,SUM(K.Pieces) AS Piezas"
                                    ' The GROUP BY lists every non-aggregated column that comes
                                    ' from a table. Any column added to the grouped SELECT must
                                    ' also be added here.
                                    CamposGroup = "K.ProductID,K.BatchName"
                                    If IncluirCodArticulo Then
                                        CamposGroup &= ",A.COD_ARTICULO,A.Nombre"
                                    End If
                                Else
                                    'NO AGRUPADO
                                    Sql = "SELECT 'KJ' AS Almacén,K.Location as Ubicación,K.CarrierName as Bandeja,K.ProductID"
                                    ' The detail layout always reads ARTICULOS columns, which is
                                    ' why the join below also applies whenever Agrupado is False.
                                    Sql &= ",A.COD_ARTICULO as Código,A.Nombre,K.BatchName AS Lote,K.Amount AS Cantidad,K.Pieces AS Piezas,K.EventDate as Fecha"
                                End If
                                Sql &= " FROM KJ_ExportStoreDetail K"
                                ' The join is a LEFT JOIN, so store rows with no matching article
                                ' still appear, with NULL code and name. If two articles share one
                                ' KJ_ProductId, each store row appears once per article, and the
                                ' grouped sums count it twice.
                                If IncluirCodArticulo Or Not Agrupado Then
                                    Sql &= " LEFT JOIN ARTICULOS A"
                                    Sql &= " ON A.KJ_ProductId=K.ProductId"
                                End If

                                ' The WHERE is only added when Filtro is given, and Filtro must
                                ' begin with an operator. For example, " AND K.BatchName='L1'"
                                ' gives "WHERE K.ProductID IS NOT NULL AND K.BatchName='L1'". With
                                ' no filter, rows with a NULL ProductID are also returned.
                                If Filtro <> "" Then Sql &= " WHERE K.ProductID IS NOT NULL " & Filtro

                                If CamposGroup <> "" Then Sql &= "  Group by " & CamposGroup

                                Sql &= " ORDER BY " & CamposOrden

                                ' The query runs on the session database, where the refill wrote
                                ' the table, not on the KJ connection.
                                Return _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                            Else
                                Return Nothing
                            End If

                        Catch ex As Exception
                            SW.Util.MostrarError(ex, "")
                            Return Nothing
                        End Try
                    End Function

                    ''' <summary>
                    ''' Fills a ListView with the result, never including the article code. Returns
                    ''' True when the list was filled. When the query gives Nothing, the list is
                    ''' emptied and the default False is returned.
                    ''' </summary>
                    Public Shared Function ExportStoreDetail(ByVal LV As ListView, ByVal Agrupado As Boolean, ByVal Filtro As String, ByVal CamposOrden As String) As Boolean
                        Try
                            ' Three column settings, indexes 0 to 2.
                            Dim ColumnasACuadrar(2) As SW.Form.Control.LV.PropiedadesColumnas
                            Dim RS As DataTable = ExportStoreDetail(Agrupado, Filtro, CamposOrden, False)
                            If Not RS Is Nothing Then
                                With ColumnasACuadrar(0)
                                    ' The indexes follow the grouped layout without the article
                                    ' code: Almacén 0, ProductID 1, Código 2, Nombre 3, Lote 4,
                                    ' Cantidad 5, Piezas 6. Cantidad gets the weight format and a
                                    ' total. In the detail layout, the same indexes 3, 4 and 5
                                    ' fall on ProductID, Código and Nombre.
                                    .Columna = 5
                                    .Formato = _ST.Core.FormatoPeso
                                    .Sumar = True
                                End With
                                With ColumnasACuadrar(1)
                                    .Columna = 3
                                    .Ancho = 180
                                End With
                                With ColumnasACuadrar(2)
                                    .Columna = 4
                                    .Ancho = 140
                                End With
                                SW.Form.Control.LV.RellenaLV(LV, RS, ColumnasACuadrar, True, 0, True, False)
                                Return True
                            Else
                                LV.Items.Clear()
                            End If
                        Catch ex As Exception
                            SW.Util.MostrarError(ex, "")
                        End Try
                    End Function

#End Region

                End Class
            End Class

#Region "por SALDOS"

            Public Class PorSaldos

                ''' <summary>
                ''' Opens the balance stock window, which requires ACCESO_ALMACEN. It returns True
                ''' only when a new window is created. It returns False without the permission, or
                ''' when `EstaCargado` finds a window already tagged "STOCK_SALDOS".
                ''' </summary>
                Public Shared Function PantallaStock(ByRef VentanaPadre As System.Windows.Forms.Form) As Boolean
                    Try
                        If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ALMACEN", True) Then
                            If Not SW.Form.MDI.EstaCargado(VentanaPadre, "STOCK_SALDOS", True) Then
                                Dim Ventana As XF_AlmacenSaldos
                                Ventana = New XF_AlmacenSaldos
                                Ventana.WindowState = FormWindowState.Maximized
                                ' The Tag must equal the name passed to EstaCargado, so that the
                                ' next call finds this window and does not open a second one.
                                Ventana.Tag = "STOCK_SALDOS"

                                ' With a parent window, the form is a non-modal MDI child. Without
                                ' one, it is shown modally and the call waits until it closes.
                                If Not VentanaPadre Is Nothing Then
                                    Ventana.MdiParent = VentanaPadre
                                    Ventana.Show()
                                Else
                                    Ventana.ShowDialog()
                                End If

                                Return True
                            End If
                        End If
                    Catch ex As Exception
                        SW.Util.MostrarError(ex, "")
                    End Try
                End Function

            End Class

#End Region

#Region "Mecalux"

            Public Class Mecalux

                ''' <summary>
                ''' LISTADO DE UBICACIONES MECALUX
                ''' </summary>
                Public Shared Function PantallaLista(ByRef VentanaPadre As System.Windows.Forms.Form) As Boolean
                    ' The configured value can list several locations separated by ";". When it is
                    ' empty, the two defaults are passed on.
                    Dim ListaUbicaciones As String = _ST.Core.ParametroConfiguracion("AlmMecaUbicaLista") 'VARIAS SEPARADAS POR ";"
                    If ListaUbicaciones = "" Then ListaUbicaciones = "MECA;MECA_E"
                    Almacen.PantallaLista(VentanaPadre, ListaUbicaciones)
                End Function

                Public Class Referencias
                    ''' <summary>
                    ''' Looks up the configuration key Parametro to get a template name, then runs
                    ''' the file generator for that template, filtered to one article code. An empty
                    ''' code or key does nothing and returns False. A missing template or a failed
                    ''' run shows a message and also returns False.
                    ''' </summary>
                    Private Shared Function GA_Referencia(ByVal CodArticulo As String, ByVal Parametro As String) As Boolean
                        Try
                            If CodArticulo <> "" And Parametro <> "" Then
                                Dim Plantilla As String = _ST.Core.ParametroConfiguracion(Parametro)
                                If Plantilla = "" Then
                                    MsgBox("No está definido el parámetro '" & Parametro & "'")
                                Else
                                    ' The code is quoted with PonComillas and compared with
                                    ' COD_ARTICULO, so the template query must use the alias A for
                                    ' the article table.
                                    Dim Filtro As String = "A.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo) 'CREO QUE RECIBE EL CÓDIGO DEL ARTÍCULO SIN BUSCAR EN LA TABLA DE ARTICULOS
                                    If _ST.Core.Herramientas.GeneradorArchivos.Ejecutar(Plantilla, Filtro) Then
                                        Return True
                                    Else
                                        MsgBox("Error ejecutando plantilla " & Plantilla & "-" & Filtro)
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            SW.Util.MostrarError(ex, "")
                        End Try
                    End Function

                    ''' <summary>
                    ''' Alta, Baja and Actualizar differ only in the configuration key they pass, so
                    ''' each action's template is chosen by configuration.
                    ''' </summary>
                    Public Shared Function Alta(ByVal CodArticulo As String) As Boolean
                        Return GA_Referencia(CodArticulo, "MecaluxRefAlta")
                    End Function

                    Public Shared Function Baja(ByVal CodArticulo As String) As Boolean
                        Return GA_Referencia(CodArticulo, "MecaluxRefBaja")
                    End Function

                    Public Shared Function Actualizar(ByVal CodArticulo As String) As Boolean
                        Return GA_Referencia(CodArticulo, "MecaluxRefActualiza")
                    End Function
                End Class

            End Class

#End Region

        End Class

#End Region

#Region "CONTADORES de sistema"

        Public Class Contadores

            ''' <summary>
            ''' Shows every row of TB_CONTADOR_ALFA in a data grid, ordered by EJERCICIO.
            ''' </summary>
            Public Shared Function MostrarAlfanumericos() As Boolean
                Try
                    Dim Sql As String = "SELECT * FROM TB_CONTADOR_ALFA ORDER BY EJERCICIO"
                    Dim F As New SW.FGrDatos
                    F.MostrarLista(_Sesion.Db, Sql, "Contadores alfanuméricos", False, False, True, False, False, Nothing)
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Only shows a fixed reference text of counter type codes. It reads nothing from the
            ''' database.
            ''' </summary>
            Public Shared Function MsgTiposContadores() As Boolean
                Try
                    Dim Mensaje As String
                    Mensaje = "ALBARANES DE VENTA:    AV"
                    Mensaje &= vbNewLine & "MOVIMIENTO DE ALMACEN: MA"
                    Mensaje &= vbNewLine & "PALET:                 PL"
                    Mensaje &= vbNewLine & "ENTRADA AL DEPOSITO:   DE"
                    Mensaje &= vbNewLine & "SALIDA DEL DEPOSITO:   DS"
                    Mensaje &= vbNewLine & "FRAS PROVISIONALES:    FP"
                    Mensaje &= vbNewLine & "FRAS DEFINITIVAS:      FD" & vbNewLine
                    Mensaje &= vbNewLine & "Nº DE MATANZA:         MT   MT"
                    Mensaje &= vbNewLine & "PRECINTO DE MATANZA:   MT   PR"
                    Mensaje &= vbNewLine & "PARTIDA DE MATANZA:    MT   PT"
                    Mensaje &= vbNewLine & "ETIQUETAS:             ET"
                    MsgBox(Mensaje)
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

            ''' <summary>
            ''' Asks for a type and a year, then lists the matching rows of TB_CONTADORES. Rows
            ''' whose DESCRIPCION is 'OCULTO' are never shown. Because TipoPorDefecto is ByRef, an
            ''' empty value sent by the caller comes back as "*".
            ''' </summary>
            Public Shared Function Mostrar(Optional ByRef TipoPorDefecto As String = "") As Boolean
                Try
                    If TipoPorDefecto = "" Then TipoPorDefecto = "*"
                    Dim Tipo As String = InputBox("TIPO", , TipoPorDefecto)
                    ' The proposed year is the four-digit year of DimeFecha. Cancelling an
                    ' InputBox returns "", which removes that filter.
                    Dim Ejercicio As String = InputBox("EJERCICIO", , Format(_ST.Core.DimeFecha(False), "yyyy"))
                    Dim Sql As String = "SELECT * FROM TB_CONTADORES WHERE (DESCRIPCION<>'OCULTO' OR DESCRIPCION IS NULL)"
                    ' "*" or an empty answer means all types. Any other answer is passed to
                    ' DimeFiltroSucesivo with ";" as the separator, and the text it returns is
                    ' appended after the existing WHERE condition.
                    If Tipo <> "" And Tipo <> "*" Then
                        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("TB_CONTADORES", "TIPO", Tipo, False, False, ";")
                    End If
                    ' Rows stored under EJERCICIO '9999' are shown for any year entered, alongside
                    ' that year's own rows.
                    If Ejercicio <> "" Then Sql &= " AND (EJERCICIO=" & _Sesion.Db.SQL.PonComillas(Ejercicio) & " OR EJERCICIO='9999')"
                    Sql &= " ORDER BY EMPRESA,DELEGACION,EJERCICIO,TIPO,SERIE"
                    Dim F As New SW.FGrDatos
                    F.MostrarLista(_Sesion.Db, Sql, "Contadores", True, False, True, False, False, Nothing)
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

        End Class

#End Region

#Region "DELEGACIONES"

        Public Class Delegaciones

            ''' <summary>
            ''' Reads one column of the current company and branch row of TB_DELEGACIONES. Campo is
            ''' placed in the SELECT as written. Returns "" for an empty Campo, when no row is
            ''' found, or on error.
            ''' </summary>
            Public Shared Function DimeValorCampo(ByVal Campo As String) As String
                Try
                    If Campo = "" Then
                        Return ""
                    End If

                    Dim Sql As String = "SELECT " & Campo & " FROM TB_DELEGACIONES"
                    Sql &= " WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo)
                    Sql &= " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
                    Dim Buff() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    If Buff Is Nothing Then
                        Return ""
                    End If
                    Return Buff(0).ToString
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Fills the issuer data of the current company and branch, passing each value through
            ''' AjustaLongitud with its own length: 13 for the EAN, 9 for the postal code, 17 for
            ''' the NIF and 35 for the rest. Returns True only when the row exists and the EAN is
            ''' not blank.
            ''' </summary>
            Public Shared Function DimeDatosEan(ByRef RespEmisorEan As String, _
                            Optional ByRef RespEmisorNombre As String = "", _
                            Optional ByRef RespEmisorDireccion As String = "", _
                            Optional ByRef RespEmisorCdPostal As String = "", _
                            Optional ByRef RespEmisorPoblacion As String = "", _
                            Optional ByRef RespEmisorNif As String = "", _
                            Optional ByRef RespProvRegMercantil As String = "") As Boolean
                Try
                    Dim Sql As String = "SELECT EAN,RAZON_SOCIAL,SIGLA,DIRECCION,COD_POSTAL,LOCALIDAD,NIF,REG_MERCANTIL" & _
                                        " FROM TB_DELEGACIONES WHERE EMPRESA=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Codigo) & " AND DELEGACION=" & _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
                    Dim Buff() As Object = _Sesion.Db.DimeValorCampos(Sql)
                    If Not Buff Is Nothing Then
                        RespEmisorEan = Buff(0).ToString.AjustaLongitud(13, False)
                        RespEmisorNombre = Buff(1).ToString.AjustaLongitud(35, False)
                        ' Positions 2 and 3 are SIGLA and DIRECCION, joined with a space and
                        ' trimmed. For example, "X" and "Y 1" give "X Y 1", and a blank SIGLA
                        ' leaves just "Y 1".
                        RespEmisorDireccion = Trim(Buff(2).ToString & " " & Buff(3).ToString).AjustaLongitud(35, False)
                        RespEmisorCdPostal = Buff(4).ToString.AjustaLongitud(9, False)
                        RespEmisorPoblacion = Buff(5).ToString.AjustaLongitud(35, False)
                        RespEmisorNif = Buff(6).ToString.AjustaLongitud(17, False)
                        RespProvRegMercantil = Buff(7).ToString.AjustaLongitud(35, False)
                        ' All outputs are already filled when a blank EAN makes the function show
                        ' a message and return False.
                        If RespEmisorEan.Trim = "" Then
                            MsgBox("No ha definido cual es su EAN. Mantenimiento de datos-Delegaciones")
                            Exit Function
                        End If
                        Return True
                    Else
                        MsgBox("Delegación no encontrada")
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

        End Class

#End Region

#Region "MAESTROS"

        Partial Public Class Maestros
            ''' <summary>
            ''' Inserts one master record after checking the TipoPermisos permission. The code goes
            ''' in as text. Campos and Valores are paired by index, and each value must already be a
            ''' SQL literal, as Articulos.GrabarNuevo prepares them. Valores needs at least as many
            ''' entries as Campos.
            ''' </summary>
            Public Shared Function GrabarNuevo(ByVal CampoCodigo As String, _
                                            ByVal Codigo As String, _
                                            ByVal Tabla As String, _
                                            ByVal Campos() As String, _
                                            ByVal Valores() As String, _
                                            ByVal TipoPermisos As String, _
                                            Optional ByVal CampoFechaCrea As String = "", _
                                            Optional ByVal CampoUsuarioCrea As String = "" _
                                            ) As Boolean
                Try
                    If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, TipoPermisos, True) Then
                        Dim Sql As String = "INSERT INTO " & Tabla & " () VALUES ()"
                        Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, CampoCodigo, Codigo, True)

                        ' When Campos is Nothing, the record is not inserted and the function
                        ' returns False.
                        If Not Campos Is Nothing Then
                            Dim Insertados As Integer = 0
                            For I As Integer = 0 To Campos.GetUpperBound(0)
                                ' A field with an empty name is skipped together with its value at
                                ' the same index.
                                If Campos(I) <> "" Then     'SI NO HA DEFINIDO CAMPO LE PONGO ""
                                    Insertados += 1
                                    Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, Campos(I), Valores(I), False)
                                End If
                            Next

                            ' At least one named field is required. For example, Campos {"", ""}
                            ' leaves Insertados at 0, and nothing is written or reported.
                            If Insertados > 0 Then
                                ' The creation date is the current time, formatted by A_Fecha, and
                                ' the creating user is _ST.Usuario quoted with PonComillas. These
                                ' two are only added when their column names are given.
                                If CampoFechaCrea <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, CampoFechaCrea, _Sesion.Db.SQL.A_Fecha(Now, True), False)
                                If CampoUsuarioCrea <> "" Then Sql = _Sesion.Db.SQL.ColocarCampoINSERT(Sql, CampoUsuarioCrea, _Sesion.Db.SQL.PonComillas(_ST.Usuario), False)

                                ' The Integer result of EjecutarSql is tested as a Boolean, which
                                ' Option Strict Off allows. Any nonzero value counts as success,
                                ' and 0 reports an error naming the code.
                                Dim Id As Integer = _Sesion.Db.EjecutarSql(Sql, False)
                                If Id Then
                                    Return True
                                Else
                                    SW.Util.MostrarError(New Exception("Error grabando nuevo registro de maestro " & CampoCodigo & "=" & Codigo), "")
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception
                    SW.Util.MostrarError(ex, "")
                End Try
            End Function

        End Class

#End Region

    End Class

End Namespace
