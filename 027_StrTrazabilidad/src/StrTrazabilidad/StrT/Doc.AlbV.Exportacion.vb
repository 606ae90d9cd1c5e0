' Imports rows from a configured external table as stock elements and ships each one against its
' order. It also asks the user for a lot code and copies an order to another database connection,
' or exports orders to a file through a generator template. The import and the connection copy
' each mark source rows once processed: the import writes the new element id into StrId, and the
' copy writes EXPEDIENTE and export data into the header. That marking lets a later run skip them,
' so the marking step has to stay after a successful write. Errors go to the optional log when one
' is given, and to message boxes otherwise.
Imports CalriRia.StrT.DocumentoActivo
Imports SC = CalriRia
Imports System.Windows.Forms
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.Utils
Imports System.Data.SqlClient
Imports CalriRia.StrT.ElementoSimulado
Imports DevExpress.XtraEditors
Imports CalriRia.StrT.Contador
Imports System.Drawing.Printing
Imports System.Drawing
Imports SW.Util
Imports CalriRia.StrT.DocumentoActivo.GrupoAlbV
Imports CalriRia.StrT.DocumentoActivo.ComponenteAlbV
Imports CalriRia.StrT.DocumentoActivo.Serie
Imports CalriRia.StrT.DocumentoActivo.GrupoAlbV.ElementoAlbV
Imports DrameZa
Imports DorraLor
Imports StrGeneradorArchivos.ClGeneradorArchivos
Imports StrExtensiones

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

    Partial Friend Class AlbV

#Region "Importaciones"
        ''' <summary>
        ''' Reads every row whose StrId is still NULL, in order and article sequence, and for each
        ''' one records an element and then runs an expedition against order CodigoOrden. The result
        ''' is True whenever the loop completes, even if some rows failed; per-row failures only add
        ''' to nMal and to the log. A row counts as OK only when all three steps succeed: saving the
        ''' element, writing StrId back, and the expedition.
        ''' </summary>
        Public Shared Function ImportarRegistrosAvanzasys(Optional FLog As StrL.FListaLv = Nothing) As Boolean
            Dim nOK As Integer = 0
            Dim nMal As Integer = 0
            Try
                Dim Reg As DataRow
                If FLog IsNot Nothing Then
                    ' A log list with no columns would show nothing, so one "Log" column is
                    ' created before the first line is written.
                    If FLog.LV.Columns.Count = 0 Then
                        FLog.LV.Columns.Add("Log")
                    End If
                    FLog.NuevaLinea("-Inicio:" & Format(Now, "dd/MM/yy HH:mm:ss"), "")
                End If
                Dim ms As String = ""
                Dim Tbl = _ST.Core.ParametroConfiguracion("AvanzasysTablaAlbV")
                ' The source table name comes only from configuration; without it there is nothing
                ' to query, so the function stops and reports the reason in the log or in a
                ' message box.
                If Tbl = "" Then
                    ms = "**** No se ha definido el parámetro 'AvanzasysTablaAlbV'"
                    If FLog Is Nothing Then
                        MsgBox(ms)
                    Else
                        FLog.NuevaLinea(ms, "")
                    End If
                    Return False
                End If
                Dim SQL As String = "SELECT * FROM " & Tbl
                ' Rows already stamped with StrId were handled in an earlier run, so filtering on
                ' NULL makes the import repeatable without duplicating elements.
                SQL &= " WHERE StrId IS NULL"
                SQL &= " ORDER BY CodigoOrden,CodigoArticulo"
                Dim Tabla As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
                If Tabla IsNot Nothing Then
                    For Each Reg In Tabla.Rows
                        Dim idAdi As String = Reg("Id").ToString
                        Dim CodOr As String = Reg("CodigoOrden").ToString
                        Dim codArt As String = Reg("CodigoArticulo").ToString
                        Dim Cant As Decimal = _Sesion.Db.A_Decimal(Reg("Cantidad"))
                        Dim Cant2 As Decimal = _Sesion.Db.A_Decimal(Reg("Cantidad2Ud"))
                        Dim Prese As Integer = _Sesion.Db.A_Integer(Reg("Preseleccion"))
                        ' Preseleccion 2 swaps the two quantities. For example, Cantidad 10 and
                        ' Cantidad2Ud 3 become Cant 3 and Cant2 10 before they are passed on.
                        If Prese = 2 Then
                            Dim aux = Cant2
                            Cant2 = Cant
                            Cant = aux
                        End If
                        ' Dates left unset keep Date.MinValue (year 1); the Year > 1900 checks
                        ' below rely on this to tell a missing date from a real one.
                        Dim FecFab As Date
                        If IsDate(Reg("FechaProduccion")) Then
                            FecFab = CDate(Reg("FechaProduccion"))
                        End If
                        Dim FecCad As Date
                        If IsDate(Reg("FechaCaducidad")) Then
                            FecCad = CDate(Reg("FechaCaducidad"))
                        End If
                        Dim FecCons As Date
                        If IsDate(Reg("FechaConsumo")) Then
                            FecCons = CDate(Reg("FechaConsumo"))
                        End If
                        Dim Lote As String = Reg("LoteProduccion").ToString
                        Dim Term As String = Reg("Terminal").ToString
                        Dim E As New Elemento
                        Dim L As CalriRia.__Logistica = CalriRia.__Logistica.__NuevaLogistica(
                            _ST.Core,
                            SC.__Core.__Empresa.__ProduccionElementos.tiposOrigen.Transformacion, codArt, 0, Cant2, CInt(Cant))
                        E.AsignarDatosBasicos(L, "", "Transformacion", "Almacen", FecFab, FecFab, Lote, Term, Lote, "", "", 0, 0, "", Lote, "", "", False)
                        If FecCad.Year > 1900 Then E.FechaCaducidad = Format(FecCad, "d")
                        If FecCons.Year > 1900 Then E.FechaPreferente = Format(FecCons, "d")
                        ' An empty id means the element could not be saved; the source row is then
                        ' left unstamped so it is picked up again next time.
                        Dim idRecep As String = E.GrabarNuevo("", "ELEM_RECEPCION")
                        If idRecep <> "" Then
                            ' The row is stamped before the expedition runs, so a failed
                            ' expedition still leaves the row marked and it will not be retried
                            ' automatically.
                            SQL = "UPDATE " & Tbl & " SET StrId=" & _Sesion.Db.SQL.PonComillas(idRecep) & ",StrFecha='" &
                                Format(Now, "yyyyMMdd HH:mm:ss") & "' WHERE ID=" & _Sesion.Db.SQL.PonComillas(idAdi)
                            If _Sesion.Db.EjecutarSql(SQL, False) Then
                                If _ST.Core.Empresa.Docs.AlbV.ExpedicionPorId(CodOr, 0, idRecep, True, "NL", "", "", 0, 0D, 0D, 0, False, 0, False, False, False, 0, 0D, False, 0, 0, 0, "") Then
                                    If FLog IsNot Nothing Then FLog.NuevaLinea("-OK " & idRecep, "")
                                    nOK += 1
                                Else
                                    If FLog IsNot Nothing Then FLog.NuevaLinea("**** Error expedicion ID " & idRecep, "")
                                    nMal += 1
                                End If
                            Else
                                If FLog IsNot Nothing Then FLog.NuevaLinea("ERROR ACTUALIZANDO " & idRecep & " -- " & idAdi, "")
                                nMal += 1
                            End If
                        Else
                            If FLog IsNot Nothing Then FLog.NuevaLinea("ERROR GRABANDO ID  -- " & idAdi, "")
                            nMal += 1
                        End If
                    Next
                End If
                Return True
            Catch ex As Exception
                If FLog IsNot Nothing Then
                    FLog.NuevaLinea("**** ERROR:" & ex.ToString, "")
                Else
                    MostrarError(ex, "")
                End If
                Return False
            Finally
                ' The Finally block runs after every Return above, so the OK/KO totals and the end
                ' time are logged even when the table parameter is missing or an exception
                ' occurred.
                If FLog IsNot Nothing Then
                    If nOK > 0 Then
                        FLog.NuevaLinea("-Ok:" & nOK & " REGISTROS", "")
                    End If
                    If nMal > 0 Then
                        FLog.NuevaLinea("***** ERRORES:" & nMal & " REGISTROS KO", "")
                    End If
                    FLog.NuevaLinea("-Fin:" & Format(Now, "dd/MM/yy HH:mm:ss"), "")
                End If
            End Try
        End Function


#End Region


#Region "Preguntas"
        ''' <summary>
        ''' Builds a lot code either from dates chosen in calendars or from free text, depending on
        ''' configuration. If the user cancels the first calendar, the default lot is returned
        ''' unchanged, and the same happens on any exception.
        ''' </summary>
        Public Shared Function PreguntaLote(Optional LotePorDefecto As String = "", Optional OmitirPrefijo As Boolean = False) As String
            Try
                Dim Lote As String = LotePorDefecto
                ' Date-based mode: the lot is the configured prefix plus the three-digit day from
                ' DiaJuliano. It may be followed by a second day value and the two-digit year.
                If _ST.Core.ParametroConfiguracion("AlbVLoteEsFechaJul").A_Integer <> 0 Then
                    Dim FF As String = ""
                    Dim dMat As String = ""
                    MostrarCalendario(Nothing, FF)
                    If FF <> "" Then
                        ' The second calendar asks for an extra date. If the user cancels it, the
                        ' main date is used instead, so dMat still gets a value. When this
                        ' parameter is off, dMat stays empty and adds nothing to the lot.
                        If _ST.Core.ParametroConfiguracion("AlbVLoteFechaMatanza").A_Integer <> 0 Then
                            MostrarCalendario(Nothing, dMat)
                            If dMat = "" Then dMat = FF
                            dMat = Format(SL.Datos.Fecha.DiaJuliano(DateValue(dMat)), "000")
                        End If
                        If OmitirPrefijo = False Then
                            Lote = _ST.Core.ParametroConfiguracion("AlbVLotePrefijo")
                        Else
                            Lote = ""
                        End If
                        ' Format with "000" pads to three digits. For example, if DiaJuliano
                        ' returns 32, the prefix "L" gives "L032", and with dMat "030" and year
                        ' 2024 the full lot becomes "L03203024".
                        Lote &= Format(SL.Datos.Fecha.DiaJuliano(DateValue(FF)), "000")
                        ' When this parameter is set, the year and dMat are both left off, leaving
                        ' only the prefix and the day.
                        If _ST.Core.ParametroConfiguracion("PT_LoteJulOmitirAño").A_Boolean Then
                        Else
                            Lote = Lote & dMat & Format(DateValue(FF), "yy")
                        End If
                    End If
                Else
                    ' Free-text mode: the value is taken from LotePorDefecto only when StrInputBox
                    ' returns True.
                    If StrInputBox("Lote:", LotePorDefecto, True, False, "", False, False, True, False) Then
                        Lote = LotePorDefecto
                    End If
                End If
                Return Lote
            Catch ex As Exception
                MostrarError(ex, "")
                Return LotePorDefecto
            End Try
        End Function
#End Region


#Region "Exportacion a archivo"

        ''' <summary>
        ''' Copies one order header and its lines into another database, given by a connection
        ''' string, and maps the customer and articles to their remote codes. With EsMoverPedido the
        ''' order keeps its code, no prefix is added and the source is not marked. Otherwise the
        ''' copy gets a new code from a counter and the source header is stamped as exported. The
        ''' created connection and the new code are returned through the ByRef arguments. Exit
        ''' Function paths return False.
        ''' </summary>
        Public Shared Function ExportarOtraConexion(CodPedido As String,
                                                    EmpresaDestino As String, DelegacionDestino As String, CnxDestino As String,
                                                    PrefijoCodPedido As String,
                                                    Optional CodTerceroForzado As String = "",
                                                    Optional CodCentroForzado As String = "",
                                                    Optional TipoTerceroForzado As String = "",
                                                    Optional EsMoverPedido As Boolean = False,
                                                    Optional ByRef nuevoCodPedido As String = "",
                                                    Optional ByRef dbDestino As SW.__DB = Nothing) As Boolean
            Try
                nuevoCodPedido = ""
                ' An empty prefix becomes "988" only for a normal export; when moving, the code is
                ' kept as is, so the prefix does not matter.
                If PrefijoCodPedido = "" Then
                    If EsMoverPedido = False Then PrefijoCodPedido = "988"
                End If
                If EmpresaDestino = "" Or DelegacionDestino = "" Or CnxDestino = "" Then
                    MsgBox("No se han dado de alta los parámetros: PedVExportEmpresa, PedVExportDelegacion, PedVExportConexion" & vbCrLf &
                           "EmpresaDestino:" & EmpresaDestino & "-" & DelegacionDestino & vbCrLf & CnxDestino)
                    Exit Function
                End If

                ' For an export, a date already in FECHA_EXP blocks a second export and shows who
                ' exported it and under which expedient. Moves skip this check.
                If EsMoverPedido = False Then
                    Dim SQL As String = "SELECT FECHA_EXP,USU_EXP,EXPEDIENTE FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab &
                    " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                    Dim Vals() As Object = _Sesion.Db.DimeValorCampos(SQL)
                    If Vals Is Nothing Then
                        MsgBox("PEDIDO NO ENCONTRADO: " & CodPedido)
                        Return False
                    End If
                    If IsDate(Vals(0)) Then
                        MsgBox("EL PEDIDO YA FUE EXPORTADO POR " & Vals(1).ToString & vbCrLf &
                                            Vals(0).ToString & vbCrLf & Vals(2).ToString)
                        Return False
                    End If
                End If
                Dim codTerc As String = ""
                Dim CalmTer As String = ""
                Dim tipoTerc As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedido, codTerc, CalmTer, "", "")
                Dim CodTerRemoto As String = ""
                Dim CodCentRemoto As String = ""
                Dim TipoTercRemoto As String = ""
                Dim esInterno As String = ""
                Dim Ok As Boolean
                ' A move takes the local customer values directly; an export asks for the remote
                ' equivalents, which also fill esInterno.
                If EsMoverPedido Then
                    Ok = True
                    TipoTercRemoto = codTerc
                    CodTerRemoto = tipoTerc
                    CodCentRemoto = CalmTer
                Else
                    Ok = Datos.Terceros.DimeDatosRemotos(codTerc, tipoTerc, CalmTer,
                                                             TipoTercRemoto, CodTerRemoto, CodCentRemoto, esInterno)
                End If



                If Ok Then
                    ' The forced centre and type are applied only when a forced customer code is
                    ' also given; on their own they are ignored.
                    If CodTerceroForzado <> "" Then
                        CodTerRemoto = CodTerceroForzado
                        If CodCentroForzado <> "" Then CodCentRemoto = CodCentroForzado
                        If TipoTerceroForzado <> "" Then TipoTercRemoto = TipoTerceroForzado
                    End If
                    dbDestino = New SW.__DB(SL.__DB.TiposConexion.SqlServer, CnxDestino, "", Nothing, "", "", 45, "")
                    If dbDestino.Conectar Then
                        Dim TablaPedido As DataTable = _Sesion.Db.DataTable("SELECT * FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab &
                                                           " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido), Nothing, "Table", False)
                        If TablaPedido Is Nothing OrElse TablaPedido.Rows.Count = 0 Then
                            MsgBox("Error tomando origen de datos")
                            Exit Function
                        End If
                        Dim SQL As String = "SELECT * FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin &
                        " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                        SQL &= " ORDER BY Orden,SIGES_NMLINEA"
                        Dim TablaPedLin As DataTable = _Sesion.Db.DataTable(SQL, Nothing, "Table", False)
                        If TablaPedLin Is Nothing OrElse TablaPedLin.Rows.Count = 0 Then
                            MsgBox("Error recuperando líneas " & CodPedido)
                            Return False
                        End If
                        Dim RegL As DataRow
                        Dim CodArt As String
                        Dim CodartRem As String
                        ' Every line is checked for a remote article code before anything is
                        ' written. One missing equivalence stops the process while the destination
                        ' is still untouched.
                        For Each RegL In TablaPedLin.Rows
                            CodArt = RegL("COD_ARTICULO").ToString
                            CodartRem = _ST.Core.Empresa.Articulos.ValorCampo(CodArt, "CODIGO_REMOTO", False).ToString
                            If CodartRem = "" Then
                                MsgBox("El artículo " & CodArt & " no tiene equivalencia")
                                Return False
                            End If
                        Next
                        If EsMoverPedido Then
                            nuevoCodPedido = CodPedido
                        Else
                            ' The new code is the prefix followed by the "EX"/"AV" counter for the
                            ' current year, padded to 12 digits. For example, prefix "988" and
                            ' counter 57 give "988000000000057".
                            nuevoCodPedido = PrefijoCodPedido & Format(
                            _ST.Core.Empresa.Contadores.DimeNumero("EX", "AV", _ST.Core.Sistema.Empresa.Codigo,
                            _ST.Core.Sistema.Empresa.Delegacion, Format(Now, "yyyy"), False, False, -1), "000000000000")
                        End If
                        TablaPedido.Rows(0)("COD_PEDIDO") = nuevoCodPedido
                        TablaPedido.Rows(0)("COD_TERCERO") = CodTerRemoto
                        TablaPedido.Rows(0)("COD_CENTRO") = CodCentRemoto
                        TablaPedido.Rows(0)("TIPO_TERCERO") = TipoTercRemoto
                        If esInterno <> "" Then TablaPedido.Rows(0)("TERCERO_INTERNO") = esInterno
                        TablaPedido.Rows(0)("EMPRESA") = EmpresaDestino
                        TablaPedido.Rows(0)("SIGES_CDDELEGA") = DelegacionDestino
                        ' PACK keeps the original order code on the copied header, so the
                        ' destination order can be traced back to its source.
                        TablaPedido.Rows(0)("PACK") = CodPedido


                        ' ExportarSinPrecio is read only when moving; for a normal export it stays
                        ' False, so prices are copied.
                        Dim ExportarSinPrecio As Boolean
                        If EsMoverPedido Then
                            ExportarSinPrecio = _ST.Core.ParametroConfiguracion("PedVExportSinPrecio").A_Boolean
                        End If
                        ' The header row is written first under the key COD_PEDIDO. The lines
                        ' follow, keyed by COD_PEDIDO and SIGES_NMLINEA, each rewritten to the new
                        ' code and the remote article.
                        If _Sesion.Db.CopiarRegistro(dbDestino, _ST.Core.Empresa.Docs.TablaAlbVCab, _ST.Core.Empresa.Docs.TablaAlbVCab,
                                                TablaPedido.Rows(0), False, False, "COD_PEDIDO", "") Then
                            Dim HuboError As Boolean = False
                            For Each Reg As DataRow In TablaPedLin.Rows
                                Reg("COD_PEDIDO") = nuevoCodPedido
                                CodArt = Reg("COD_ARTICULO").ToString
                                CodartRem = _ST.Core.Empresa.Articulos.ValorCampo(CodArt, "CODIGO_REMOTO", False).ToString
                                Reg("COD_ARTICULO") = CodartRem
                                If ExportarSinPrecio Then
                                    Reg("PRECIO") = 0
                                    Reg("PRECIO_EUR") = 0
                                    Reg("PRECIO_PTS") = 0
                                    Reg("PRECIO_REF") = 0
                                End If
                                If _Sesion.Db.CopiarRegistro(dbDestino, _ST.Core.Empresa.Docs.TablaAlbVLin, _ST.Core.Empresa.Docs.TablaAlbVLin, Reg, False, False, "COD_PEDIDO,SIGES_NMLINEA", "") Then
                                Else
                                    MsgBox("ERROR EXPORTANDO LINEA " & Reg("SIGES_NMLINEA").ToString)
                                    HuboError = True
                                End If
                            Next
                            ' A failed line does not stop the other lines, but no header already
                            ' written in the destination is removed. The function then leaves
                            ' without marking the source.
                            If HuboError Then
                                MsgBox("Hubo fallos. Proceso cancelado")
                                Exit Function
                            End If
                            If EsMoverPedido Then
                                Return True
                            End If
                            ' If the source order is closed, destination element rows that have no
                            ' ID_PT yet are set to '1'.
                            If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, Date.MinValue, False, False, "", "", "", "") Then
                                dbDestino.EjecutarSql("UPDATE TB_ELEM_PEDIDO SET ID_PT='1' WHERE COD_PEDIDO=" &
                                    dbDestino.SQL.PonComillas(nuevoCodPedido) & " AND ID_PT IS NULL", False)
                            End If
                            SQL = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET EXPEDIENTE=" & _Sesion.Db.SQL.PonComillas(nuevoCodPedido)
                            ' With a forced customer only EXPEDIENTE is stored; FECHA_EXP stays
                            ' empty, so the duplicate check above will still allow a later export
                            ' of the same order.
                            If CodTerceroForzado = "" Then
                                SQL &= ",FECHA_EXP=" & _Sesion.Db.SQL.A_Fecha(Now, False)
                                SQL &= ",EXPORTADO=1"
                                SQL &= ",USU_EXP=" & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
                            End If
                            SQL &= " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedido)
                            ' Once the destination copy exists, True is returned even if marking
                            ' the source fails; the user is only told by a message.
                            If _Sesion.Db.EjecutarSql(SQL, False) Then
                                Return True
                            Else
                                MsgBox("ERROR MARCANDO EL ALBARÁN COMO EXPORTADO")
                                Return True
                            End If
                        Else
                            MsgBox("Error exportando cabecera")
                        End If
                    Else
                        MsgBox("Error conectando a destino")
                    End If
                Else
                    MsgBox("El cliente no tiene asignados correctamente los datos del cliente remoto en la ficha.")
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' Runs a generator template over one or more orders. Codes may be separated by commas,
        ''' tabs or semicolons. An empty code list or an empty or cancelled format makes the
        ''' function return False without doing anything.
        ''' </summary>
        Public Shared Function ExportarAArchivo(CodPedidos As String, Optional ByRef Formato As String = "") As Boolean
            Try
                If CodPedidos <> "" Then
                    ' Formato is ByRef: when it is empty, the user picks a format, starting from
                    ' the configured default, and the choice goes back to the caller for reuse.
                    If Formato = "" Then
                        Formato = _ST.Core.ParametroConfiguracion("AlbVFmtExportArchivo")
                        Formato = InputBox("Formato de exportación:", , Formato)
                    End If
                    If Formato <> "" Then
                        Dim Gen As New StrGeneradorArchivos.ClGeneradorArchivos
                        Dim Filtro As String = ""
                        CodPedidos = CodPedidos.Replace(",", ";")
                        CodPedidos = CodPedidos.Replace(vbTab, ";")
                        ' Several codes are turned into a filter by DimeFiltroSucesivo; a leading
                        ' " AND " is cut off so the filter can stand alone in the template's
                        ' condition. A single code is matched directly, and both forms refer to
                        ' the header under alias C.
                        If InStr(CodPedidos, ";") > 0 Then
                            Filtro = _Sesion.Db.SQL.DimeFiltroSucesivo("C", "COD_PEDIDO", CodPedidos, False, False, ";")
                            If Filtro <> "" Then
                                If Filtro.Length > 4 Then
                                    If Filtro.Substring(0, 5).ToUpper = " AND " Then Filtro = Filtro.Substring(5)
                                End If
                            End If
                        Else
                            Filtro = "C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedidos)
                        End If
                        If Gen.EjecutarPlantilla(_Sesion.Db, Formato, Filtro, False, "", "", "", "") Then
                            Return True
                        Else
                            MostrarError(New Exception("Fallo exportando a archivo"), "")
                        End If
                    End If
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function
#End Region

        ''' <summary>
        ''' Opens the edit screen for the customer of the given order. This is not wrapped in Try,
        ''' so an order without a customer raises an exception to the caller.
        ''' </summary>
        Public Shared Function MostrarFichaTercero(CodPedido As String) As Boolean
            Dim CodTer As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedido, "", "", "", "")
            If CodTer <> "" Then
                Datos.Terceros.PantallaEditar(CodTer)
            Else
                Throw New Exception("Tercero no encontrado en documento " & CodPedido)
            End If
        End Function

        ''' <summary>
        ''' With no parent form, the grouping window opens modally and gets the flag that tells it
        ''' to finish when it closes. With a parent, it opens as an MDI child under a tag built from
        ''' the parent, and that flag is not set.
        ''' </summary>
        Public Shared Function MostrarPantallaAgruparAlbV(Optional ByRef FormPadre As Form = Nothing, Optional FinalizarAlCerrar As Boolean = False) As Boolean
            Try
                Dim F As New FAlbVAgruparEnFra
                Dim Ref As String = "Agrupar_AlbV"
                If FormPadre Is Nothing Then
                    F.Tag = Ref
                    F._FinalizarAlCerrar = FinalizarAlCerrar
                    F.ShowDialog()
                Else
                    F.Tag = _ST.Core.Utilidades.TagFormulario(FormPadre, Ref)
                    F.MdiParent = FormPadre
                    F.Show()
                End If
            Catch ex As Exception
                MostrarError(ex, "")
            End Try
        End Function

    End Class


End Class
End Namespace
