' Closes pallets, splits them and issues SSCC codes for the grouping of production elements.
' CerrarPalet is the main path: after checking the SSCC it can ask for gross weight, stamp a
' counter, then either hand the whole job to an external traceability process or print the pallet
' report and label, check box counts, run per-element events and register the pallet with the
' warehouse. DimeNuevoSSCC builds each new code from a configured prefix plus a counter and
' records it through GrabarNuevo, and GenerarPaletsPorArticuloLote uses it when one pallet must be
' split. The remaining functions query the element table by pallet or box code to count, check
' blocking or read values shared by all elements.
Imports SL.Datos.__CodigosBarras
Imports StrControles.WinUtilidades
Imports SW.Util
Imports StrGeneradorArchivos.ClGeneradorArchivos
Imports StrExtensiones.Extensiones

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __ProduccionAgrupaciones

            ''' <summary>
            ''' Returns True once the steps below finish without an exception, even when printing,
            ''' labelling or the box check only showed an error message. When the external-process
            ''' option is active, the result is instead whatever EjecutarArchivo reports, and every
            ''' later step is skipped.
            ''' </summary>
            Public Function CerrarPalet(codPalet As String, pedirPesoBruto As Boolean, codPedidoVenta As String, codArticuloPale As String, ean128FechaCad As String, UsarDatosProcesados As Boolean, Optional ByRef CodEtiPalet As String = "",
                                        Optional FormatoStrInformesForzado As String = "", Optional esEjecutableIndependiente As Boolean = False) As Boolean
                Try
                    ' An empty SSCC stops the method before any prompt, update or print, so
                    ' nothing is done for a missing code.
                    If codPalet = "" Then
                        _core.Utilidades.W_Ko("SSCC no indicado", 0, False)
                        Return False
                    End If

                    If pedirPesoBruto Then
                        ' The result of the weight prompt is not checked, so the close goes on
                        ' even if that helper refuses the pallet.
                        WinPantallaPedirPesoBrutoPalet(codPalet)
                    End If


                    ' With CerrarPaletContEt on, one new "ET" counter number is drawn and written
                    ' to every element row of this pallet. The number of rows updated is shown so
                    ' the operator can see how many elements took it.
                    If _core.ParametroConfiguracion("CerrarPaletContEt").A_Boolean Then
                        Dim numContET As Integer
                        numContET = _core.Empresa.Contadores.DimeNumero("ET", "ET", "", "", "", False, False, -1)

                        Dim sql As String = $"UPDATE {_core.Empresa.TablaElementos(False)}" &
                            $" SET CONT_ET={numContET}" &
                            $" WHERE COD_PALET={codPalet.SQL_EntreComillas("'")}"
                        Dim items As Integer = _core.dbE.EjecutarSql(sql, False)
                        DarMensaje($"Contador {numContET}. Items{items}{vbCrLf}{codPalet}")
                    End If

                    ' esEjecutableIndependiente keeps this hand-off from firing when the code is
                    ' already running inside that external process. Without it, the process would
                    ' start itself again.
                    If Not esEjecutableIndependiente AndAlso _core.ParametroConfiguracion("EtiPaleNuevoProceso").A_Boolean Then
                        ' The command line is colon-separated, with fields in a fixed order that
                        ' the receiving process must expect. CInt(True) is -1 in VB, so Math.Abs
                        ' turns UsarDatosProcesados into 1 or 0. For example, True gives "...:1"
                        ' and False gives "...:0".
                        Dim Linea As String = "INICIAR:ETI:PALE:" & codPalet & ":" & codPedidoVenta & ":" & codArticuloPale & ":" & ean128FechaCad &
                            ":" & CodEtiPalet & ":" & FormatoStrInformesForzado & ":" & Math.Abs(CInt(UsarDatosProcesados)).ToString

                        Dim usuarioEtiPalen As String = _core.ParametroConfiguracion("UsuarioCerrarPales")
                        ' A configured user is put in front as "USUARIO:<code> ", separated by a
                        ' space from the INICIAR command.
                        If usuarioEtiPalen <> "" Then
                            Linea = "USUARIO:" & usuarioEtiPalen & " " & Linea
                        End If
                        Dim ejecSTR As String = _core.ParametroConfiguracion("RutaStrTrazabilidad")
                        ' Without RutaStrTrazabilidad, StrTrazabilidad.exe is looked for in the
                        ' folder of the running application.
                        If ejecSTR = "" Then
                            ejecSTR = My.Application.Info.DirectoryPath
                            ejecSTR &= "\StrTrazabilidad.exe"
                        End If
                        Return SW.Sistema.EjecutarArchivo(ejecSTR, Linea, "", ProcessWindowStyle.Normal, "open", 0)
                    End If

                    Dim fmt_etiPalet As String = _core.ParametroConfiguracion("FmtImprPalet")

                    ' A format passed by the caller replaces the configured FmtImprPalet. If both
                    ' are empty, no report is printed.
                    If FormatoStrInformesForzado <> "" Then
                        fmt_etiPalet = FormatoStrInformesForzado
                    End If

                    If fmt_etiPalet <> "" Then
                        ' Filters are filled from index 1 to 5. Index 0 is left unset, and the
                        ' array is passed to ImprimirInforme as it is.
                        Dim filtros(5) As String
                        ' The table is picked by UsarDatosProcesados, so the report reads either
                        ' the live or the processed element data, aliased as PT to match the
                        ' PT.COD_PALET filter below.
                        filtros(1) = "Tabla=" & _core.Empresa.TablaElementos(UsarDatosProcesados)
                        filtros(2) = "Alias=PT"
                        filtros(3) = "CodPedidoVenta=" & codPedidoVenta
                        filtros(4) = "Palet=" & codPalet
                        filtros(5) = "UsarDatosProcesados=" & Math.Abs(CInt(UsarDatosProcesados))
                        If _core.Herramientas.StrInformes.ImprimirInforme(fmt_etiPalet, "PT.COD_PALET=" & codPalet.SQL_EntreComillas("'"),
                                                                     False, filtros, "") Then
                            DarMensaje("OK")
                        Else
                            DarMensaje("FALLO IMPRIMIR PALE")
                        End If
                    End If


                    If codPalet <> "" Then
                        ' The pallet label is only printed when the caller gives a label code.
                        ' ByRef lets the caller see CodEtiPalet after the call.
                        If CodEtiPalet <> "" Then
                            If _core.Empresa.ProduccionAgrupaciones.SacarEtiquetaAgrupacion(codPalet, codPedidoVenta, UsarDatosProcesados, ean128FechaCad,
                                                                                     CodEtiPalet, False, codArticuloPale, 0) Then
                                DarMensaje("OK")
                            Else
                                DarMensaje("FALLO ETI PALE")
                            End If
                        End If

                        If _core.ParametroConfiguracion("PaletComprobarNCajas").A_Boolean Then
                            ' Counts elements per article on the pallet, together with each
                            ' article's expected CAJAS_PALET. This query always reads
                            ' ELEM_RECEPCION, whatever UsarDatosProcesados says.
                            Dim dt As DataTable = _core.dbE.DataTable("SELECT A.COD_ARTICULO,A.NOMBRE,A.CAJAS_PALET,COUNT(P.ID) NCAJAS" &
                                                                      " FROM ELEM_RECEPCION P JOIN ARTICULOS A ON A.COD_ARTICULO=P.COD_ARTICULO" &
                                                                      " WHERE P.COD_PALET=" & codPalet.SQL_EntreComillas("'") &
                                                                      " GROUP BY A.COD_ARTICULO,A.NOMBRE,A.CAJAS_PALET", Nothing, "Table", False)
                            ' A pallet with no rows only raises a warning. The close still returns
                            ' True.
                            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                                _core.Utilidades.W_Ko("NO HAY ARTICULOS EN EL PALET!!!", 0, False)
                            Else
                                Select Case dt.Rows.Count
                                    Case 0

                                    ' With a single article, a mismatch is reported only when
                                    ' CAJAS_PALET is set. For example, expected 40 with 38 counted
                                    ' warns, while expected 0 skips the check.
                                    Case 1
                                        Dim fRow As DataRow = dt.Rows(0)
                                        Dim numCajasPrevistas As Integer = _core.dbE.A_Integer(fRow("CAJAS_PALET"))
                                        If numCajasPrevistas <> 0 Then
                                            Dim nCajas As Integer = _core.dbE.A_Integer(fRow("NCAJAS"))
                                            If numCajasPrevistas <> nCajas Then
                                                _core.Utilidades.W_Ko($"ARTICULO: {fRow(0).ToString} - {fRow(1).ToString}" & vbCrLf &
                                                          $"Nº DE CAJAS PREVISTO: {numCajasPrevistas.ToString}" & vbCrLf &
                                                  $"Nº DE CAJAS DEL PALET:{nCajas.ToString}", 0, False)
                                            End If
                                        End If
                                    ' Two or more articles on one pallet is treated as an error
                                    ' for each article that has an expected box count. Articles
                                    ' with CAJAS_PALET 0 are mixed in without a warning.
                                    Case Else
                                        For Each fRow As DataRow In dt.Rows
                                            Dim numCajasPrevistas As Integer = _core.dbE.A_Integer(fRow("CAJAS_PALET"))
                                            If numCajasPrevistas <> 0 Then
                                                _core.Utilidades.W_Ko($"ARTICULO: {fRow(0).ToString} - {fRow(1).ToString}" & vbCrLf &
                                                      $"Nº DE CAJAS PREVISTO: {numCajasPrevistas.ToString}" & vbCrLf &
                                                      "VAN OTROS ARTICULOS EN EL PALET Y NO DEBERÍA SER ASÍ.", 0, False)
                                            End If
                                        Next
                                End Select


                            End If


                        End If

                        ' The event check runs first, so the element query is only made when a
                        ' PaletDespues handler exists. The event then runs once for each element
                        ' row of the pallet.
                        If _core.Conexion.Eventos_P.ExistenEventos("Elem", "PaletDespues") Then
                            Dim whereElements As String = "COD_PALET=" & codPalet.SQL_EntreComillas("'")
                            Dim dtElements As DataTable = _core.dbE.DataTable("SELECT * FROM ELEM_RECEPCION WHERE " & whereElements, Nothing, "Table", False)
                            If dtElements IsNot Nothing Then
                                For Each drElement As DataRow In dtElements.Rows
                                    _core.Conexion.Eventos_P.EjecutarEvento("Elem", "PaletDespues", drElement)
                                Next
                            End If
                        End If

                        ' A MecaPlantillaPalet template turns on warehouse registration of the
                        ' pallet as an expected entry. A failure shows a blocking MsgBox, but the
                        ' close still returns True.
                        Dim plantillaMeca As String = _core.ParametroConfiguracion("MecaPlantillaPalet")
                        If plantillaMeca <> "" Then
                            DarMensaje("Plantilla:" & plantillaMeca)
                            If _core.Empresa.Almacen.Mecalux.RegistrarEntradaPrevista(codPalet, plantillaMeca, Nothing, True) Then
                                DarMensaje("Ok Mecalux")
                            Else
                                MsgBox("Error generando archivo de Mecalux" & vbCrLf &
                                "CodPalet:" & codPalet & vbCrLf &
                                "Plantilla:" & plantillaMeca)
                            End If
                        End If

                        'CERRAMOS PALE ***********
                    Else
                        ' This branch is reached only when codPalet is empty.
                        DarMensaje("NO EXISTE COD.PALET")
                    End If
                    Return True
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return False
                End Try
            End Function
            ''' <summary>
            ''' Genera array de numeros de palet o SSCC.
            ''' </summary>
            ''' <param name="PaletOriginal">codigo del palet que KEREMOS convertir en varios (array variable)</param>
            ''' <returns>array de numeros de palet</returns>
            Public Function GenerarPaletsPorArticuloLote(PaletOriginal As String, Optional Tabla As String = "") As String()
                ' When no table is given, ELEM_RECEPCION is used. On an empty result the search is
                ' tried once more on TablaPT, and the recursion ends there because the table name
                ' no longer matches.
                Try
                    If Tabla = "" Then Tabla = "ELEM_RECEPCION"
                    Dim Sql As String
                    Sql = "SELECT ID,COD_ARTICULO,LOTE,LOTE2 "
                    Sql &= " FROM " & Tabla
                    Sql &= " WHERE COD_PALET=" & db.SQL.PonComillas(PaletOriginal)
                    ' The sort puts elements with the same article and lots next to each other,
                    ' which the grouping loop below relies on, since it only compares each row
                    ' with the one before.
                    Sql &= " ORDER BY COD_ARTICULO,LOTE,LOTE2"
                    Dim DtMenor As DataTable = db.DataTable(Sql, Nothing, "Table", False)
                    If DtMenor Is Nothing OrElse DtMenor.Rows.Count = 0 Then
                        If Tabla = "ELEM_RECEPCION" Then
                            Return GenerarPaletsPorArticuloLote(PaletOriginal, _core.Empresa.TablaPT)
                        End If
                        Return Nothing
                    End If
                    Dim ContPalets As Integer = 0
                    ' Both arrays are used from index 1 to Rows.Count, so they are sized
                    ' Rows.Count + 1 and index 0 stays unused.
                    Dim ArrIDs(DtMenor.Rows.Count) As String
                    Dim Indices(DtMenor.Rows.Count) As Integer
                    Dim ArtAnt As String
                    ArtAnt = ""
                    Dim loteCajaAct As Integer = 0
                    Dim loteCaja2Act As String = ""
                    Dim ContElems As Integer = 0
                    Dim ArrPalets() As String
                    For Each Row As DataRow In DtMenor.Rows
                        ContElems += 1
                        Dim ID As String = Row(0).ToString
                        Dim CodArticulo As String = Row(1).ToString
                        ' Grouping uses the billing article code, not the stored one. Two stock
                        ' codes that map to the same billing code stay on one pallet if their rows
                        ' are adjacent.
                        CodArticulo = _core.Empresa.Articulos.DimeCodArticuloFacturacion(CodArticulo)
                        Dim LoteCaja As Integer = db.A_Integer(Row(2))
                        Dim LoteCaja2 As String = Row(3).ToString

                        ' A new group starts on the first row and on any change of article, LOTE
                        ' or LOTE2. For example, rows (A,1),(A,1),(B,1),(B,2) give groups 1,1,2,3,
                        ' so ContPalets is 3.
                        If ContElems = 1 Or
                            CodArticulo <> ArtAnt Or
                            LoteCaja <> loteCajaAct Or
                            LoteCaja2 <> loteCaja2Act Then
                            'cambio de palet

                            ContPalets += 1
                        End If
                        ' Indices maps each element to its 1-based group number, and ArrIDs maps
                        ' it to its row ID. Both are kept for the update pass below.
                        Indices(ContElems) = ContPalets
                        ArrIDs(ContElems) = ID
                        ArtAnt = CodArticulo
                        loteCajaAct = LoteCaja
                        loteCaja2Act = LoteCaja2
                    Next

                    ' With one group the pallet is left whole and its own code is returned, with
                    ' no new SSCC used.
                    If ContPalets = 1 Then
                        'no separamos
                        ReDim ArrPalets(0)
                        ArrPalets(0) = PaletOriginal
                    Else
                        'generamos nuevos codigos de palet
                        ReDim ArrPalets(ContPalets - 1)

                        For Contador As Integer = 0 To ContPalets - 1
                            ' Each group gets a fresh SSCC, including the first, so the original
                            ' code is no longer used by any element. An empty code from
                            ' DimeNuevoSSCC means it failed, and the method stops before changing
                            ' any rows.
                            ArrPalets(Contador) = _core.Empresa.ProduccionAgrupaciones.DimeNuevoSSCC(False)
                            If ArrPalets(Contador) = "" Then
                                MsgBox("Error generando número de palet")
                                Return Nothing
                            End If
                        Next

                        'actualizo palets de cada elemento
                        For NumElem As Integer = 1 To ContElems
                            ' Group numbers are 1-based and ArrPalets is 0-based, hence the "- 1".
                            ' In the example above, the element in group 3 takes ArrPalets(2).
                            Dim id As String = ArrIDs(NumElem)
                            'actualizo este elemento
                            Sql = "UPDATE " & Tabla & " SET COD_PALET=" & db.SQL.PonComillas(ArrPalets(Indices(NumElem) - 1)) &
                        " WHERE ID=" & db.SQL.PonComillas(id)
                            ' A failed update only shows a message. The loop goes on, so a partial
                            ' split is possible, and the new codes are still returned.
                            If db.EjecutarSql(Sql, False) Then
                            Else
                                MsgBox("Error actualizando ID " & id)
                            End If
                        Next
                    End If

                    Return ArrPalets
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Decides whether a gross weight must be asked for. A pallet made from pallet-type
            ''' ("PL") records is treated as already weighed, and any other pallet gets the
            ''' WinPantallaPreguntarPesoBruto prompt. It returns False only when the code is empty
            ''' or has no elements.
            ''' </summary>
            Private Function WinPantallaPedirPesoBrutoPalet(codPalet As String) As Boolean

                If codPalet = "" Then
                    _core.Utilidades.W_Ko("SSCC no indicado", 0, False)
                    Return False
                End If
                Dim esPale As Boolean = False

                'obtengo tipo de registro y el surtido
                Dim dtElems As DataTable = DimeElementos(codPalet, TipoAgrupaciones.SinDefinir, "", "id,TipoRegistro,TipoPalet")
                If dtElems Is Nothing OrElse dtElems.Rows.Count = 0 Then
                    _core.Utilidades.W_Ko("EL PALET NO TIENE ELEMENTOS:" & codPalet, 0, False)
                    Return False
                End If
                Dim numElems As Integer = dtElems.Rows.Count
                ' With one element, the type is read again through ValorCampo by its ID, not taken
                ' from the row already loaded.
                If numElems = 1 Then
                    Dim PaleId As String = dtElems.Rows(0)(0).ToString
                    Dim tipoRgto As String = _core.Empresa.ProduccionElementos.ValorCampo(PaleId, "TipoRegistro", False).ToString
                    If tipoRgto = "PL" Then
                        esPale = True
                    End If
                Else

                    'compruebo si el palet no está formando por multireferencia
                    Dim tipoRgtoAnt As String = ""
                    Dim tipoPaleAnt As String = ""
                    Dim hayMultiref As Boolean = False
                    Dim plesEnPalet As Integer = 0
                    Dim cajasEnPalet As Integer = 0
                    Dim unidasEnPalet As Integer = 0
                    Dim hayDistintoTipo As Boolean = False
                    Dim tipoRgto As String = ""
                    For i As Integer = 0 To numElems - 1
                        tipoRgto = dtElems.Rows(i).Item("TipoRegistro").ToString
                        Dim tipoPale As String = dtElems.Rows(i).Item("TipoPalet").ToString

                        ' The first row sets the reference type and pallet type. Only the rows
                        ' after it are counted by type and compared with that reference.
                        If i = 0 Then
                            tipoRgtoAnt = tipoRgto
                            tipoPaleAnt = tipoPale
                        Else

                            Select Case tipoRgto
                                Case "PL"
                                    plesEnPalet += 1
                                Case "CJ"
                                    cajasEnPalet += 1
                                Case Else
                                    unidasEnPalet += 1
                            End Select


                            If tipoRgtoAnt <> tipoRgto Then hayDistintoTipo = True
                            If tipoPaleAnt <> tipoPale Then hayMultiref = True
                        End If
                    Next
                    ' Mixed record types are allowed only when the later rows hold exactly one PL
                    ' and no unit rows. Any other mix shows a warning, but the method still goes
                    ' on to the weight decision.
                    If hayDistintoTipo Then
                        If plesEnPalet = 1 And unidasEnPalet = 0 Then
                            'las cajas o unidas se meten dentro
                        Else
                            _core.Utilidades.W_Ko("Está intentado agrupar pesadas de distinto tipo: " & " " & tipoRgtoAnt & " <> " & tipoRgto, 0, False)
                        End If

                    End If
                    'SI EL PALET ESTÁ FORMADO POR PLES
                    If tipoRgtoAnt = "PL" Then
                        'Es palet.
                        esPale = True

                        Dim sPesoCambiado As String = numElems.ToString

                        If tipoPaleAnt <> "" Then

                        Else


                        End If
                    End If
                End If
                ' The prompt is shown only for pallets not built from PL records.
                If Not esPale Then
                    _core.Empresa.ProduccionAgrupaciones.WinPantallaPreguntarPesoBruto(codPalet)
                End If
                Return True
            End Function

            Public Function InterpretarCodigoPaletMELVAVEL(id As String) As String
                ' Treats a code as an external SSCC when it is longer than 8 characters, starts
                ' with "00", and either its six characters from position 3 match the fixed digit
                ' string or it is exactly 9 long. Substring(3,6) is safe here because the length
                ' check guarantees at least 9 characters.
                If id.Length > 8 AndAlso id.Substring(0, 2) = "00" AndAlso (id.Substring(3, 6) = "843602" OrElse id.Length = 9) Then
                    'ES UN SSCC DE MELVAVEL
                    If _core.Sistema.Empresa.EsMELVAVEL Then
                        Return _core.SGI.LeerPalet(id, "", Date.MinValue)
                    End If
                End If
                Return id
            End Function

            ''' <summary>
            ''' EsCaja switches the lookup from the pallet column to the box column. On a match, Id
            ''' receives the first matching element ID. When nothing is found, Id keeps whatever the
            ''' caller passed in.
            ''' </summary>
            Public Function Existe(CodPalet As String, Optional EsCaja As Boolean = False, Optional ByRef Id As String = "") As Boolean
                Dim CampoCod As String
                If EsCaja Then
                    CampoCod = "CodCaja"
                Else
                    CampoCod = "COD_PALET"
                End If
                Dim Sql As String = "SELECT TOP 1 ID FROM ELEM_RECEPCION WHERE " & CampoCod & "=" & db.SQL.PonComillas(CodPalet)
                Dim dt As DataTable = db.DataTable(Sql, Nothing, "Table", False)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Id = dt.Rows(0)(0).ToString
                    Return True
                End If
                Return False
            End Function

            Public Function NumeroElementos(CodPalet As String, Optional EsCaja As Boolean = False) As Integer
                Dim CampoCod As String
                If EsCaja Then
                    CampoCod = "CodCaja"
                Else
                    CampoCod = "COD_PALET"
                End If
                ' Counts in ProduccionElementos.Tabla, not the fixed ELEM_RECEPCION used by
                ' Existe. A failed query gives 0, the same as a code with no elements.
                Dim Sql As String = "SELECT COUNT(ID) FROM " & _core.Empresa.ProduccionElementos.Tabla & " WHERE " & CampoCod & "=" & db.SQL.PonComillas(CodPalet)
                Dim dt As DataTable = db.DataTable(Sql, Nothing, "Table", False)
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Return A_Integer_O(dt.Rows(0)(0))
                End If
                Return 0
            End Function
            Public Function DimeNumeroCajas(sscc As String) As Integer
                ' Adds up the NumCajas column over all elements of the SSCC in TablaElementos.
                ' Conversion of the result, including an empty sum, is left to the A_Integer
                ' extension.
                Dim sql As String = "SELECT SUM(NumCajas) FROM " & TablaElementos
                sql &= " WHERE COD_PALET=" & sscc.SQL_EntreComillas("'")
                Return _core.dbE.DimeValorCampo(sql).A_Integer
            End Function

            ''' <summary>
            ''' Lists the elements matched by code and type, and reports whether any of them is
            ''' blocked. dbIds picks the connection used for the element query. The rows read are
            ''' returned through dtElem whatever the result, so callers can reuse them.
            ''' </summary>
            Public Function EstaBloqueado(dbIds As SW.__DB, sscc As String, Optional comprLoteSTR As Boolean = True, Optional comprLoteSGI As Boolean = False, Optional tipo As TipoAgrupaciones = TipoAgrupaciones.SinDefinir,
                                          Optional ByRef dtElem As DataTable = Nothing) As Boolean
                Dim Sql As String = "SELECT ID,NumCajas,LoteOrigen,Lote2Origen,FechaBloqueo,COD_ARTICULO FROM " & TablaElementos
                Select Case tipo
                    Case TipoAgrupaciones.Palet
                        Sql &= " WHERE COD_PALET=" & sscc.SQL_EntreComillas("'")
                    Case TipoAgrupaciones.Caja
                        Sql &= " WHERE CODCAJA=" & sscc.SQL_EntreComillas("'")
                    Case TipoAgrupaciones.SinDefinir
                        Sql &= " WHERE (COD_PALET=" & sscc.SQL_EntreComillas("'")
                        ' For an undefined type, box codes are also searched only when
                        ' HayGruposCaja is nonzero. Otherwise only the pallet column is checked.
                        Dim HayGruposCaja As Boolean = _core.ParametroConfiguracion("HayGruposCaja").A_Integer
                        If HayGruposCaja Then
                            Sql &= " OR CODCAJA=" & sscc.SQL_EntreComillas("'")
                        End If
                        Sql &= ")"
                End Select
                dtElem = dbIds.DataTable(Sql, Nothing, "Table", False)
                If dtElem Is Nothing Then Return False

                Dim numRegs As Integer = 0
                Dim numCajas As Integer = 0
                Dim ListaLotesBloq As String = ""
                For Each drElem As DataRow In dtElem.Rows
                    Dim loteCaja As String = drElem("LoteOrigen").ToString
                    Dim loteCaja2 As String = drElem("Lote2Origen").ToString
                    Dim codArticulo As String = drElem("COD_ARTICULO").ToString
                    ' An element counts as blocked when its origin lots are blocked for its
                    ' article, under the STR and SGI switches, or when FechaBloqueo holds a date.
                    If _core.Empresa.ProduccionElementos.EstaLoteBloqueado(loteCaja, loteCaja2, codArticulo, comprLoteSTR, comprLoteSGI) OrElse IsDate(drElem("FechaBloqueo")) Then
                        Dim NumUnids As Integer = dbIds.A_Integer(drElem("NumCajas"))
                        numRegs += 1
                        numCajas += NumUnids
                        ListaLotesBloq &= vbCrLf & NumUnids & " cajas lote:" & loteCaja & " // " & loteCaja2 & " ID:" & drElem("ID").ToString
                    End If
                Next
                ' The header counts boxes unless the blocked rows add up to zero boxes, in which
                ' case it counts records. For example, blocked rows with 3 and 0 boxes give "3
                ' cajas bloqueadas", and two rows with 0 boxes give "2 registros bloqueados".
                If numRegs > 0 Then
                    If numCajas <> 0 Then
                        ListaLotesBloq = numCajas & " cajas bloqueadas" & ListaLotesBloq
                    Else
                        ListaLotesBloq = numRegs & " registros bloqueados" & ListaLotesBloq
                    End If
                    _core.Utilidades.W_Ko(ListaLotesBloq, 0, False)
                    Return True
                Else
                    Return False
                End If
            End Function


            Public Function DimeNuevoSSCC(Optional esCaja As Boolean = False, Optional codPedido As String = "") As String
                Try

                    Dim prefijo As String
                    Dim NuevoSSCC As String
                    Dim TipoRegistro As String = ""

                    Dim prefijoSSCC As String
                    ' A box-specific or pallet-specific prefix also picks which counter series (CJ
                    ' or PL) is used. With neither set, the general PrefijoSSCC is used with the
                    ' PL counter, even for boxes.
                    If esCaja Then
                        prefijoSSCC = _core.ParametroConfiguracion("PrefijoSSCC_Caja")
                    Else
                        prefijoSSCC = _core.ParametroConfiguracion("PrefijoSSCC_Palet")
                    End If

                    If prefijoSSCC <> "" Then
                        If esCaja Then
                            TipoRegistro = "CJ"
                        Else
                            TipoRegistro = "PL"
                        End If

                    Else
                        prefijoSSCC = _core.ParametroConfiguracion("PrefijoSSCC")
                        TipoRegistro = "PL"
                    End If


                    ' The counter number is drawn before the prefix is checked, so a number is
                    ' used up even if building the code fails later.
                    Dim cont As Integer = _core.Empresa.Contadores.DimeNumero(TipoRegistro, TipoRegistro, "", "", "", False, False, -1)

                    ' With no prefix set, an 8-digit prefix is used, which may contain a {Puesto}
                    ' placeholder. When none is configured, the prefix is taken from the highest
                    ' SSCC already stored in TB_PALET_EAN.
                    If prefijoSSCC = "" Then

                        Dim ultSSCC As String
                        Dim prefijo8 As String = _core.ParametroConfiguracion("PrefijoPalet_8Dig")
                        If prefijo8 = "" Then
                            Dim sqlUlt As String = "SELECT TOP 1 SSCC FROM TB_PALET_EAN ORDER BY SSCC DESC"
                            Dim vUlt() As Object = _core.dbE.DimeValorCampos(sqlUlt)
                            If vUlt IsNot Nothing Then
                                ultSSCC = vUlt(0).ToString
                                If Len(ultSSCC) > 10 Then
                                    'obtengo prefijo
                                    prefijo8 = Left(ultSSCC, Len(ultSSCC) - 10)
                                    ultSSCC = Right(ultSSCC, 10)
                                    ultSSCC = Left(ultSSCC, 9)
                                End If
                            End If


                        End If

                        prefijo = prefijo8.Replace("{Puesto}", _core.Puesto)

                        ' If the prefix does not have exactly 8 characters, after the {Puesto}
                        ' replacement, the operator is asked to type it.
                        If prefijo = "" Or Len(prefijo) <> 8 Then
                            prefijo = InputBox("Marque los 8 primeros dígitos fijos de la matricula", "", "", -1, -1)
                        End If

                        ' 8 prefix characters plus the counter padded to 9 digits give 17
                        ' characters.
                        NuevoSSCC = prefijo & Format(cont, "000000000")
                    Else
                        ' The counter is zero-padded so that prefix and counter always total 17
                        ' characters. For example, a 7-character prefix with counter 42 gives that
                        ' prefix plus "0000000042".
                        NuevoSSCC = prefijoSSCC &
                            Format(cont, StrDup(17 - prefijoSSCC.Length, "0"))
                    End If

                    ' A check digit computed by __DigitoEan on the code with a leading "0", for
                    ' length 18, is appended, making the 18-character SSCC.
                    NuevoSSCC &= __DigitoEan("0" & NuevoSSCC, 18)

                    ' The code is returned even if it could not be recorded in TB_PALET_EAN. On an
                    ' exception the result is "", which callers such as
                    ' GenerarPaletsPorArticuloLote treat as failure.
                    If GrabarNuevo(NuevoSSCC, codPedido) Then

                    End If
                    Return NuevoSSCC
                Catch ex As Exception
                    MostrarError(ex, "")
                    Return ""
                End Try

            End Function

            Public Function GrabarNuevo(SSCC As String, codPedidoVenta As String) As Boolean
                ' The field list is built as tab-separated name and value pairs for NuevoRegistro.
                ' FechaCrea is passed as GETDATE() without quotes, so the database server sets the
                ' creation time.
                Dim sql As String = "SSCC" & vbTab & _core.dbE.SQL.PonComillas(SSCC)
                sql &= vbTab & "COD_PEDIDO" & vbTab & _core.dbE.SQL.PonComillas(codPedidoVenta)
                sql &= vbTab & "FechaCrea" & vbTab & "GETDATE()"
                sql &= vbTab & "UsuarioCrea" & vbTab & _core.dbE.SQL.PonComillas(_core.Identificacion.Usuario.Codigo)

                If _core.dbE.NuevoRegistro("TB_PALET_EAN", sql, False, "") Then
                    Return True
                Else
                    Return False
                End If
            End Function

            'obtiene el valor de un dato 'comun' en los elementos de un Palet, 
            'es decir, un dato que es el mismo para todos los elementos de ese palet
            Public Function DatoComun(codPalet As String, campo As String, ByRef respValor As String, Optional ByRef respNumeroRegistros As Integer = 0,
                                    Optional ByRef dtNumeroValor As DataTable = Nothing) As Boolean
                ' A local Object makes VB pick the Object overload below. A missing value becomes
                ' "", and other values, including database nulls, are converted with ToString.
                Dim valor As Object = Nothing
                If DatoComun(codPalet, campo, valor, respNumeroRegistros, dtNumeroValor) Then
                    If valor Is Nothing Then
                        respValor = ""
                    Else
                        respValor = valor.ToString
                    End If
                    Return True
                Else
                    Return False
                End If
            End Function
            ''' <summary>
            ''' Groups the pallet's elements by the given column. Exactly one group means every
            ''' element shares that value, and the method then returns True with the value and the
            ''' element count. For example, 10 elements with the same lot give one row (10, lot) and
            ''' True. A 6 and 4 split gives two rows and False, with the breakdown left in
            ''' dtNumeroValor.
            ''' </summary>
            Public Function DatoComun(codPalet As String, campo As String, ByRef respValor As Object, Optional ByRef respNumeroRegistros As Integer = 0,
                                    Optional ByRef dtNumeroValor As DataTable = Nothing) As Boolean
                ' The outputs are reset first, so a False result never leaves values from an
                ' earlier call.
                respNumeroRegistros = 0
                respValor = Nothing
                ' The column name is put straight into both the select list and the GROUP BY, so
                ' the caller must pass a valid column expression.
                Dim sql As String = "SELECT COUNT(ID)," & campo & " FROM " & TablaElementos &
                    " WHERE COD_PALET=" & codPalet.SQL_EntreComillas("'") &
                    " GROUP BY " & campo
                dtNumeroValor = _core.dbE.DataTable(sql, Nothing, "Table", False)
                If dtNumeroValor Is Nothing OrElse dtNumeroValor.Rows.Count = 0 Then Return False

                Select Case dtNumeroValor.Rows.Count
                    Case 0

                    Case 1
                        respNumeroRegistros = _core.dbE.A_Integer(dtNumeroValor.Rows(0)(0))
                        respValor = dtNumeroValor.Rows(0)(1)
                        Return True
                    ' Several distinct values mean the data is not common to the pallet, so the
                    ' method falls through to False.
                    Case Else

                End Select
                Return False

            End Function


        End Class

    End Class
End Class
