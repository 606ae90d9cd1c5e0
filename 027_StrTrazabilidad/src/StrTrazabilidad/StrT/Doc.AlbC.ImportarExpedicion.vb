' Manages the delivery notes kept in the TB_ALBC_* tables: state-guarded header updates, importing
' a closed shipment from another company's database as a new local note, table-name resolution,
' event hooks around creation and update, last-price lookups and packing-list screens. The import
' calls DatosImportarExpedicion for the company and supplier parameters, opens a second connection
' to that company, lets the user pick a shipment, and writes the header and lines locally. It then
' copies and relinks the packing-list stock records and marks the shipment exported in the origin.
' The relinked records carry CodPedidoCompra equal to the new note code, which is the key
' MostrarLVPacking filters on. Every method with a Try shows errors through MostrarError instead
' of rethrowing.
Imports SW.Util
Imports StrTrazabilidad.ModGlobal._ST
Imports StrTrazabilidad.ModGlobal
Imports DorraLor
Imports CalriRia.__Core
Imports SL.__DB
Imports CalriRia
Imports NorsaNia.__Maestro
Imports SW
Imports DevExpress.Utils.Menu
Imports StrPrint.Print
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
    Partial Public Class Doc


        Partial Friend Class AlbC
            ''' <summary>
            ''' Writes the given columns into the TB_ALBC_CAB header chosen by DimeCondicion, unless
            ''' the note is invoiced ("F") or conformed ("C"). The result is whatever
            ''' _Sesion.Db.Actualizar returns; a blocked state or a failure goes to the Catch, shows
            ''' the error and returns False.
            ''' </summary>
            Public Shared Function Actualizar(codPedido As String, campos() As String, valores() As Object, Optional noComprobarEstado As Boolean = False) As Boolean
                Try
                    Dim Estado As String
                    ' With noComprobarEstado the state is left empty, so neither guard below fires
                    ' and the state lookup is skipped entirely.
                    If noComprobarEstado Then
                        Estado = ""
                    Else
                        Estado = _ST.Core.Empresa.Docs.AlbC.DimeEstado(codPedido)
                    End If
                    If Estado = "F" Then Throw New Exception("El documento está facturado y no puede modificarse " & codPedido)
                    If Estado = "C" Then Throw New Exception("El documento está conformado y no puede modificarse " & codPedido)

                    Return _Sesion.Db.Actualizar("TB_ALBC_CAB", DimeCondicion(codPedido), campos, valores)
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Fills the five ByRef outputs and returns True only when CodPro_, TipoPro_ and
            ''' Cliente_ all have values for the chosen company; CentroPro_ is read but may be
            ''' empty.
            ''' </summary>
            Public Shared Function DatosImportarExpedicion(ByRef empresa As String, ByRef codPro As String, ByRef centro As String, ByRef tipo As String, ByRef cliente As String) As Boolean
                ' Outputs are cleared first, so a False result never leaves values from an earlier
                ' call in the caller's variables.
                empresa = ""
                codPro = ""
                centro = ""
                tipo = ""
                cliente = ""
                empresa = _ST.Core.ParametroConfiguracion("ImpAlbC_Empresa")
                ' Without a fixed ImpAlbC_Empresa the user picks the company; an empty pick skips
                ' the block below and returns False with no message here.
                If empresa = "" Then empresa = _ST.Empresa.DimeEmpresa(FEmpresaSeleccionar.AccionesSeleccionEmpresa.TraspasarDatos, "Seleccione empresa")
                If empresa <> "" Then
                    ' Parameter names are the prefix plus the company code: for company "E01" the
                    ' keys are CodPro_E01, CentroPro_E01, TipoPro_E01 and Cliente_E01.
                    codPro = _ST.Core.ParametroConfiguracion("CodPro_" & empresa)
                    centro = _ST.Core.ParametroConfiguracion("CentroPro_" & empresa)
                    tipo = _ST.Core.ParametroConfiguracion("TipoPro_" & empresa)
                    cliente = _ST.Core.ParametroConfiguracion("Cliente_" & empresa)
                    If (codPro <> "" And
                        tipo <> "" And cliente <> "") Then
                        Return True
                    Else
                        ' The caller also shows its own message on False, so a missing parameter
                        ' produces two dialogs.
                        MsgBox("No están creados los parámetros " & "CodPro_" & empresa &
                                              ",CentroPro_" & empresa & ",TipoPro_" & empresa & ",Cliente_" & empresa)
                    End If
                End If
                Return False
            End Function

            ''' <summary>
            ''' Needs a company with a connection and the supplier parameters. It works against two
            ''' databases: reads, article-code updates and the export mark go to the origin, and the new note and
            ''' stock records go to the current session.
            ''' </summary>
            Public Shared Function ImportarExpedicionDeOtraConexion() As Boolean
                Try
                    Dim empresa As String = ""
                    Dim proveedor As String = ""
                    Dim centro As String = ""
                    Dim tipo As String = ""
                    Dim cliente As String = ""
                    ' When set, article codes are mapped through the ARTICULOS.CODIGO_REMOTO
                    ' column of the origin database; otherwise through the inverse "Articulos"
                    ' equivalence for the company.
                    Dim usarCodigoRemoto As Boolean = _ST.Core.ParametroConfiguracion("AlbCImpUsarCodRemoto").A_Boolean
                    If DatosImportarExpedicion(empresa, proveedor, centro, tipo, cliente) Then
                        Dim cn As String = _ST.Core.Sistema.Empresa.Conexion(empresa)
                        ' Second connection, to the origin company; every query and update on
                        ' dbEmpresa goes there, while _Sesion.Db stays on the current company.
                        Dim dbEmpresa As New __DB(__DB.TiposConexion.AccesoDirecto, cn, empresa, Nothing, "", "", 45, empresa)

                        If dbEmpresa.Conectar Then
                            MsgBox("Conectado a " & empresa)

                            Dim sql As String
                            'Buscamos expediciones que no han sido importadas en la empresa origen
                            sql = "SELECT COD_PEDIDO Cod_Pedido,SIGES_CDSERIE Serie,SIGES_CDNUMERO Número,FECHA_ENTREGA Fecha,Total_Uds,Total_kgs,Nombre_Tercero,Nombre_Centro"
                            sql &= " FROM TB_PEDIDOS"
                            sql &= " WHERE COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(cliente)
                            sql &= " AND FECHA_EXP IS NULL"
                            Dim dias As Integer = _ST.Core.ParametroConfiguracion("AlbCImportarDias").A_Integer
                            ' A missing or non-positive AlbCImportarDias falls back to 10, giving
                            ' "FECHA_ENTREGA>=GETDATE()-10", i.e. deliveries from the last ten
                            ' days onward.
                            If dias <= 0 Then dias = 10
                            sql &= " AND FECHA_ENTREGA>=GETDATE()-" & dias.ToString
                            sql &= " AND FECHA_CIERRE IS NOT NULL"
                            sql &= " ORDER BY FECHA_ENTREGA DESC"
                            Dim Fm As New FGridLista(FGridLista.Accion.Seleccion, dbEmpresa, sql, "SelAlbV", "ImpAlbC", "Seleccione la expedición en la empresa origen")
                            If Fm.ShowDialog = DialogResult.OK Then

                                Dim dr As DataRow = Fm.z_DR_Actual

                                ' A cancelled grid or no current row falls through to the end and
                                ' returns False without a message.
                                If dr IsNot Nothing Then
                                    Dim codPedido As String = dr(0).ToString
                                    If MsgBox("¿Está seguro de que desea importar el albarán " & codPedido & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                                        ' Column order is relied on by index in the loop below: 0
                                        ' line number, 1 origin article code, 2 CODIGO_REMOTO, 3
                                        ' concept, 4 description, 5 units, 6 kilos, 7 price.
                                        sql = "SELECT L.SIGES_NMLINEA, L.COD_ARTICULO,A.CODIGO_REMOTO"
                                        sql &= ",L.CONCEPTO,L.DESCRIPCION"
                                        sql &= ",L.UD_REAL,L.KG_REAL,L.PRECIO"
                                        sql &= " FROM  TB_ELEM_PEDIDO L"
                                        sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
                                        sql &= " WHERE L.COD_PEDIDO=" & dbEmpresa.SQL.PonComillas(codPedido)
                                        sql &= " ORDER BY SIGES_NMLINEA"
                                        Dim dt As DataTable = dbEmpresa.DataTable(sql)
                                        ' A shipment without lines stops here, before any header
                                        ' is written locally.
                                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                                            MsgBox("EL ALBARÁN NO TIENE LINEAS")
                                            Return False
                                        End If
                                        ' Both the note date and delivery date are the import
                                        ' moment, not the origin's delivery date.
                                        Dim Fecha As DateTime = Now
                                        Dim FechaEntrega As DateTime = Now
                                        Dim tipoTercero As String = tipo
                                        Dim codProveedor As String = proveedor
                                        Dim codCentro As String = centro
                                        Dim Desc_Albaran As String = ""
                                        Dim Desc_Portes As String = ""
                                        Dim Desc_DTO1 As String = ""
                                        Dim Desc_DTO2 As String = ""
                                        Dim Comentarios As String = ""
                                        Dim Referencia As String = ""
                                        Dim CodidoPostal As String = ""
                                        Dim CodMoneda As String = ""
                                        Dim CodRepre As String = ""
                                        Dim CodSerie As String = ""
                                        Dim Descripcion_Movimiento As String = ""
                                        Dim NombreCentro As String = ""
                                        Dim Direccion As String = ""
                                        Dim PrecioUnidad As Boolean = False
                                        Dim TipoCierre As String = ""
                                        Dim DivisaCambio As String = ""
                                        Dim FechaCambio As String = ""
                                        Dim Poblacion As String = ""
                                        Dim Provincia As String = ""
                                        Dim Pais As String = ""
                                        Dim Transportista As String = ""
                                        Dim EsPlanificada As Boolean = False
                                        Dim CodPedidoCliente As String = ""
                                        Dim CodTrazabilidad As String = ""
                                        Dim EsTraspaso As Boolean = False
                                        Dim CodCliente As String = ""
                                        Dim NombreCliente As String = ""
                                        Dim SeriePedido As String = ""
                                        Dim NumeroPedido As Double = 0
                                        Dim CodExpedicion As String = ""
                                        Dim CodNuevo As String
                                        ' The header takes the supplier, centre and type from the
                                        ' parameters and leaves every other field blank or False;
                                        ' it returns the new note code, or "" when it could not be
                                        ' created.
                                        CodNuevo = GrabarCabecera(Fecha, FechaEntrega, tipoTercero, codProveedor, codCentro, Desc_Albaran, Desc_Portes, Desc_DTO1, Desc_DTO2, Comentarios, Referencia, CodidoPostal, CodMoneda, CodRepre, CodSerie, Descripcion_Movimiento, NombreCentro, Direccion, PrecioUnidad, TipoCierre, DivisaCambio, FechaCambio, Poblacion, Provincia, Pais, Transportista, EsPlanificada, CodPedidoCliente, CodTrazabilidad, EsTraspaso, CodCliente, NombreCliente, SeriePedido, NumeroPedido, CodExpedicion)
                                        If CodNuevo <> "" Then
                                            For Each dRR As DataRow In dt.Rows
                                                ' Line numbers are carried over from the origin, so
                                                ' the new note keeps the SIGES_NMLINEA numbering.
                                                Dim LIn As Integer = _Sesion.Db.A_Integer(dRR(0))
                                                Dim CodArtRemoto As String = dRR(1).ToString
                                                Dim CodArt As String = dRR(2).ToString
                                                Dim Concepto As String = dRR(3).ToString
                                                Dim Descripcion As String = dRR(4).ToString
                                                Dim UdReal As Double = _Sesion.Db.A_Double(dRR(5))
                                                Dim KgReal As Double = _Sesion.Db.A_Double(dRR(6))
                                                Dim Precio As Double = _Sesion.Db.A_Double(dRR(7))
                                                Dim CodigoLocal As String
                                                ' CodArt here holds the origin's CODIGO_REMOTO and
                                                ' CodArtRemoto holds the origin's COD_ARTICULO.
                                                If usarCodigoRemoto Then
                                                    CodigoLocal = CodArt
                                                    ' Repeats the prompt until a non-empty answer; a
                                                    ' cancelled InputBox returns "" and prompts again. A
                                                    ' non-blank answer is stored in the origin's
                                                    ' ARTICULOS so the next import of that article needs
                                                    ' no prompt, while an answer of only spaces ends the
                                                    ' loop without being stored.
                                                    Do While (CodigoLocal = "")
                                                        CodigoLocal = InputBox("INTRODUZCA EL CÓDIGO DE ARTÍCULO PARA EL DATO REMOTO:" & vbCrLf & CodArtRemoto & " - " & Concepto & vbCrLf & " *** NO SE EQUIVOQUE *** " & vbCrLf & "Quedará grabado para futuras ocasiones")
                                                        If LTrim(CodigoLocal) <> "" Then dbEmpresa.EjecutarSql("UPDATE ARTICULOS SET CODIGO_REMOTO=" & _Sesion.Db.SQL.PonComillas(CodigoLocal) & " WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArtRemoto))
                                                    Loop
                                                Else
                                                    CodigoLocal = _ST.Core.Conexion.Equivalencias.DimeEquivalenciaInversa("Articulos", empresa, CodArtRemoto, True)
                                                End If
                                                ' A failed line only shows a message; the remaining
                                                ' lines, the packing list and the export mark still
                                                ' go ahead.
                                                If Not _ST.Core.Empresa.Docs.AlbC.Lineas.Nuevo(CodNuevo, LIn, CodigoLocal, Concepto, Descripcion, 0, 0, UdReal, KgReal, "", Precio) Then
                                                    MsgBox("Error grabando la línea " & LIn)
                                                End If
                                            Next
                                            'Recuperamos Packing-List
                                            sql = "SELECT P.ID,A.CODIGO_REMOTO,P.COD_ARTICULO FROM ELEM_RECEPCION P"
                                            sql &= " JOIN ARTICULOS A ON A.COD_ARTICULO=P.COD_ARTICULO"
                                            sql &= " WHERE P.COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(codPedido)
                                            Dim dtPack As DataTable = dbEmpresa.DataTable(sql)
                                            If dtPack IsNot Nothing Then
                                                For Each dRR As DataRow In dtPack.Rows
                                                    Dim ID As String = dRR(0).ToString
                                                    Dim CodArt As String = dRR(2).ToString
                                                    Dim CodArtRemoto As String
                                                    If usarCodigoRemoto Then
                                                        CodArtRemoto = dRR(1).ToString
                                                    Else
                                                        ' In this path the inverse equivalence is called
                                                        ' with False, unlike the line loop, which passes
                                                        ' True.
                                                        CodArtRemoto = _ST.Core.Conexion.Equivalencias.DimeEquivalenciaInversa("Articulos", empresa, CodArt, False)
                                                    End If
                                                    Dim IdNuevo As String = ""
                                                    ' When the ID already exists locally, its first
                                                    ' digit is advanced by one, wrapping 9 to 0: "3456"
                                                    ' becomes "4456" and "9456" becomes "0456". A
                                                    ' non-digit first character makes CInt throw, which
                                                    ' ends the import in the outer Catch after the
                                                    ' header and lines are already written.
                                                    If _ST.Core.Empresa.ProduccionElementos.Existe(ID) Then
                                                        IdNuevo = ID.Substring(1)
                                                        Dim Decena As Integer = CInt(ID.Substring(0, 1))
                                                        If Decena <> 9 Then
                                                            Decena += 1
                                                        Else
                                                            Decena = 0
                                                        End If
                                                        IdNuevo = Format(Decena, "") & IdNuevo
                                                        MsgBox("Ya existe el ID: " & ID & vbCrLf & " SE IMPORTARÁ COMO " & IdNuevo)
                                                    End If
                                                    Dim Sen As String
                                                    ' Tab-separated field/value pairs passed to
                                                    ' ImportarRegistro: COD_ARTICULO takes the mapped
                                                    ' code, COD_UBICACION becomes TR1, COD_CORTO gets an
                                                    ' empty value, and ID is added only when a new ID
                                                    ' was generated.
                                                    Sen = "COD_ARTICULO" & vbTab & CodArtRemoto & vbTab & "COD_UBICACION" & vbTab & "TR1"
                                                    Sen &= vbTab & "COD_CORTO" & vbTab
                                                    If IdNuevo <> "" Then Sen &= vbTab & "ID" & vbTab & IdNuevo
                                                    ' Reads the origin row by its original ID through
                                                    ' dbEmpresa.slDB and writes it into the local
                                                    ' ELEM_RECEPCION with the overrides above.
                                                    _Sesion.Db.ImportarRegistro(dbEmpresa.slDB, "ELEM_RECEPCION", "ID=" & _Sesion.Db.SQL.PonComillas(ID), Sen, , True)
                                                Next
                                            End If
                                            Dim UbicacionDestino As String = _ST.Core.ParametroConfiguracion("UbicacionMP")
                                            ' Runs on the local database and selects rows by the
                                            ' TR1 location written into each pair string plus the
                                            ' origin order code, which matches the packing records
                                            ' just imported. Clearing COD_PEDIDO_VENTA and
                                            ' COD_CLIENTE detaches them from the sale, so a second
                                            ' run of this update no longer matches them.
                                            sql = "UPDATE ELEM_RECEPCION SET"
                                            sql &= " ORIGEN='Recepcion'"
                                            sql &= ",DESTINO='Almacen'"
                                            sql &= ",OrigenDetalle=" & _Sesion.Db.SQL.PonComillas(CodNuevo)
                                            sql &= ",DestinoDetalle='TRASP'"
                                            sql &= ",COD_UBICACION=" & UbicacionDestino.SQL_EntreComillas("'")
                                            sql &= ",COD_PEDIDO_VENTA=NULL"
                                            sql &= ",CodPedidoCompra=" & _Sesion.Db.SQL.PonComillas(CodNuevo)
                                            ' LinPedidoCompra copies each record's own LIN_PEDIDO,
                                            ' and Lote2Origen keeps an existing value, falling
                                            ' back to LoteOrigen only when it is null.
                                            sql &= ",LinPedidoCompra=LIN_PEDIDO"
                                            sql &= ",Lote2Origen=COALESCE(Lote2Origen,LoteOrigen)"
                                            sql &= ",FechaRec=" & _Sesion.Db.SQL.A_Fecha(Now)
                                            sql &= ",Proveedor=" & _Sesion.Db.SQL.PonComillas(proveedor)
                                            sql &= ",COD_CLIENTE=NULL"
                                            sql &= ",FechaOrigen=GETDATE()"
                                            sql &= ",FechaDestino=GETDATE()"
                                            sql &= " WHERE COD_UBICACION='TR1'"
                                            sql &= " AND COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(codPedido)
                                            ' N is the affected-row count reported back by
                                            ' EjecutarSql, shown to the user as the number of
                                            ' imported packing elements.
                                            Dim N As Integer = _Sesion.Db.EjecutarSql(sql)
                                            MsgBox(N.ToString & " ELEMENTOS DEL PACKING-LIST IMPORTADOS")
                                        End If
                                        ' Reached only when the header failed, in which case no
                                        ' lines or packing records were written and the shipment
                                        ' is not marked exported.
                                        If CodNuevo = "" Then
                                            MsgBox("Error creando la cabecera del albarán")
                                            Return False
                                        End If
                                        ' The shipment is marked exported in the origin, so the
                                        ' selection above does not offer it again.
                                        dbEmpresa.EjecutarSqlParametros("UPDATE TB_PEDIDOS SET FECHA_EXP={0},EXPORTADO=1,USU_EXP={1} WHERE COD_PEDIDO={2}", {Now, _ST.Usuario, codPedido})
                                        ' Calcular runs only after every line exists, then the new
                                        ' note opens in the editor; True is returned even if some
                                        ' lines failed.
                                        _ST.Core.Empresa.Docs.AlbC.Calcular(CodNuevo)
                                        MsgBox("Importación finalizada " & CodNuevo)
                                        PantallaEditar(CodNuevo)
                                        Return True
                                    Else
                                        DarMensaje("Cancelado")
                                    End If
                                End If

                            End If
                        Else
                            MsgBox("Error conectando a la empresa " & empresa)
                        End If

                    Else
                        ' Shown whenever DatosImportarExpedicion returns False, including when no
                        ' company was chosen, with the empresa part of each name then empty.
                        MsgBox("No se han definido los parámetros para indicar el proveedor" & Chr(13) & Chr(10) &
                               "CodPro_" & empresa & Chr(13) & Chr(10) &
                               "CentroPro_" & empresa & Chr(13) & Chr(10) &
                               "TipoPro_" & empresa & Chr(13) & Chr(10) &
                               "Cliente_" & empresa)
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Maps a case-insensitive letter to a table name: "C" header, "L" lines, "R"
            ''' TB_ALBC_RES; any other letter gives "".
            ''' </summary>
            Public Shared Function Tabla(Optional Tipo_CLR As String = "C", Optional ByVal EsBackup As Boolean = False) As String
                Try
                    Dim nombreTabla As String = ""
                    Select Case Tipo_CLR.ToUpper
                        Case "C"
                            nombreTabla = "TB_ALBC_CAB"
                        Case "L"
                            nombreTabla = "TB_ALBC_LIN"
                        Case "R"
                            nombreTabla = "TB_ALBC_RES"
                    End Select
                    ' For backups the name gets the database prefix with an empty schema, e.g.
                    ' BaseDatosBak "BAK" gives "BAK..TB_ALBC_CAB"; an unknown letter or no backup
                    ' database leaves the name unchanged.
                    If EsBackup And nombreTabla <> "" Then
                        Dim BD As String = _ST.Core.Sistema.Empresa.BaseDatosBak
                        If BD <> "" Then
                            nombreTabla = BD + ".." + nombreTabla
                        End If
                    End If
                    Return nombreTabla
                Catch ex As Exception
                    MostrarError(ex)
                    Return ""
                End Try
            End Function

            ''' <summary>
            ''' Raises the "CrearAntes" event with no row, because the note does not exist yet;
            ''' nothing happens when no handler is registered.
            ''' </summary>
            Public Shared Function IniciarNuevo() As Boolean
                If _ST.Eventos.ExistenEventos("Doc_AlbC", "CrearAntes") Then
                    _ST.Eventos.EjecutarEvento("Doc_AlbC", "CrearAntes", Nothing)
                End If
            End Function
            ''' <summary>
            ''' Raises "CrearDespues" with the stored header row, so the handler sees the note as
            ''' written.
            ''' </summary>
            Public Shared Function FinalizarNuevo(CodPedido As String) As Boolean
                If _ST.Eventos.ExistenEventos("Doc_AlbC", "CrearDespues") Then
                    Dim dr As DataRow = DimeDataRow(CodPedido)
                    _ST.Eventos.EjecutarEvento("Doc_AlbC", "CrearDespues", dr)
                End If
            End Function
            ''' <summary>
            ''' Campos is placed verbatim in the select list, so callers can ask for a
            ''' comma-separated subset; the default returns every header column.
            ''' </summary>
            Public Shared Function DimeDataRow(CodPedido As String, Optional Campos As String = "*") As DataRow
                Dim SQL As String = "SELECT " & Campos & " FROM TB_ALBC_CAB"
                SQL &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                Return _Sesion.Db.DimeDataRow(SQL)
            End Function

            ''' <summary>
            ''' Raises "ActualizarAntes" with the header as it is before the change; the row is read
            ''' only when a handler exists.
            ''' </summary>
            Public Shared Function IniciarActualizar(CodPedido As String) As Boolean
                If _ST.Eventos.ExistenEventos("Doc_AlbC", "ActualizarAntes") Then
                    Dim dr As DataRow = DimeDataRow(CodPedido)
                    _ST.Eventos.EjecutarEvento("Doc_AlbC", "ActualizarAntes", dr)
                End If
            End Function
            ''' <summary>
            ''' Same as IniciarActualizar but raises "ActualizarDespues", so the handler gets the
            ''' header after the update.
            ''' </summary>
            Public Shared Function FinalizarActualizar(CodPedido As String) As Boolean
                If _ST.Eventos.ExistenEventos("Doc_AlbC", "ActualizarDespues") Then
                    Dim dr As DataRow = DimeDataRow(CodPedido)
                    _ST.Eventos.EjecutarEvento("Doc_AlbC", "ActualizarDespues", dr)
                End If
            End Function
            ''' <summary>
            ''' Returns the PRECIO_DIV of the most recent non-cancelled note line for the article
            ''' with a positive price, filtered by the optional party type, party and centre. An
            ''' empty article, no matching line or an error gives 0.
            ''' </summary>
            Public Shared Function DimeUltimoPrecio(CodArticulo As String, TipoTercero As String, CodTercero As String, CodCentro As String) As Double
                Try
                    If CodArticulo = "" Then Return 0
                    Dim sql As String
                    sql = "SELECT TOP 1 L.PRECIO_DIV"
                    ' Tabla("C", False) resolves to TB_ALBC_CAB; WITH(NOLOCK) reads without
                    ' waiting on locks held by other sessions.
                    sql &= " FROM " & Doc.AlbC.Tabla("C", False) & " C WITH(NOLOCK)"
                    sql &= " JOIN TB_ALBC_LIN L WITH(NOLOCK) ON C.COD_PEDIDO=L.COD_PEDIDO"
                    sql &= " WHERE L.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                    ' Each filter is added only when given, so empty arguments widen the search to
                    ' every party or centre.
                    If TipoTercero <> "" Then sql &= " AND C.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                    If CodTercero <> "" Then sql &= " AND C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                    If CodCentro <> "" Then sql &= " AND C.COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)
                    sql &= " AND L.PRECIO_DIV>0 AND C.FECHA_ANULACION IS NULL"
                    sql &= " ORDER BY C.FECHA_ENTREGA DESC"
                    Dim dr As Object() = _Sesion.Db.DimeValorCampos(sql)
                    ' DimeValorCampos yields the first row's values; TOP 1 with the descending
                    ' delivery date makes that the latest price.
                    If dr IsNot Nothing Then
                        Return _Sesion.Db.A_Double(dr(0))
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function
            ''' <summary>
            ''' Shows up to 100 past prices for the article in a grid, under the same filters and
            ''' ordering as DimeUltimoPrecio, titled with the article code and name. An empty
            ''' article opens nothing.
            ''' </summary>
            Public Shared Function PantallaUltimosPrecios(CodArticulo As String, Optional TipoTercero As String = "", Optional CodTercero As String = "", Optional CodCentro As String = "") As Boolean
                Try
                    If CodArticulo <> "" Then
                        Dim sql As String
                        sql = "SELECT TOP 100 C.FECHA_ENTREGA FechaEntrega,L.PRECIO_DIV Precio,C.DIVISA Moneda,C.COD_TERCERO Proveedor,C.NOMBRE_ENTR Nombre,C.TIPO_TERCERO Tipo,L.UD_REAL Ud,L.KG_REAL Kg"
                        sql &= " FROM " & Doc.AlbC.Tabla("C", False) & " C WITH(NOLOCK)"
                        sql &= " JOIN TB_ALBC_LIN L WITH(NOLOCK) ON C.COD_PEDIDO=L.COD_PEDIDO"
                        sql &= " WHERE L.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                        If TipoTercero <> "" Then sql &= " AND C.TIPO_TERCERO=" & _Sesion.Db.SQL.PonComillas(TipoTercero)
                        If CodTercero <> "" Then sql &= " AND C.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTercero)
                        If CodCentro <> "" Then sql &= " AND C.COD_CENTRO=" & _Sesion.Db.SQL.PonComillas(CodCentro)
                        sql &= " AND L.PRECIO_DIV>0 AND C.FECHA_ANULACION IS NULL"
                        sql &= " ORDER BY C.FECHA_ENTREGA DESC"
                        Return XtraGridManager.MostrarGrid_Listado("Últimos precios de " & CodArticulo & "-" & _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo), sql, "", _Sesion.Db, , "AlbV_UltPrecios", "01")
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Lists the stock records whose CodPedidoCompra is the given note, which is how the
            ''' import links packing-list elements to the new note. The LEFT JOIN keeps elements
            ''' whose article is missing from ARTICULOS.
            ''' </summary>
            Public Shared Function MostrarLVPacking(CodPedidoCompra As String) As Boolean
                Try
                    If CodPedidoCompra = "" Then
                        MsgBox("No hay pedido...")
                    Else
                        Dim sql As String
                        sql = "SELECT E.Id,E.COD_ARTICULO AS Codigo,A.Nombre,E.FECHAREC AS FechaRecepcion,E.Lote,E.Lote2,E.CantidadDestino,E.Ud"
                        sql &= " FROM ELEM_RECEPCION E WITH(NOLOCK) LEFT JOIN ARTICULOS A WITH(NOLOCK)"
                        sql &= " ON E.COD_ARTICULO=A.COD_ARTICULO"
                        sql &= " WHERE E.CodPedidoCompra=" & _Sesion.Db.SQL.PonComillas(CodPedidoCompra)
                        sql &= " ORDER BY ID"
                        ' The form is disposed after the modal dialog closes, as the Using block
                        ' ends.
                        Using FPacking As New FLV
                            _Sesion.Db.LV_Rellenar(FPacking.LV, sql)
                            FPacking.ShowDialog()
                        End Using
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

            ''' <summary>
            ''' Opens the scanning form bound to the given note code; an empty code only shows a
            ''' message, because the form needs a reception to work on.
            ''' </summary>
            Public Shared Function PantallaEscanearCodigoProveedor(CodPedidoCompra As String) As Boolean
                Try
                    If CodPedidoCompra <> "" Then
                        Dim Fm As New FEstructuraEscanear With {.z_CodPedidoCompra = CodPedidoCompra}
                        Fm.ShowDialog()
                    Else
                        MsgBox("ESTA OPCION SÓLO ES VÁLIDA EN RECEPCIONES")
                    End If
                Catch ex As Exception
                    MostrarError(ex)
                End Try
            End Function

        End Class


    End Class
End Namespace
