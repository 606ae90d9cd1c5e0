' Handles the choice of a production order, lot, part or regrouping for a weighing form, and then
' loads the article list that matches the current operation. Each selection routine fills shared
' form fields (lot boxes, countries of origin, rearing, slaughter and cutting, registry numbers,
' slaughter date, client and the date label) that later weighing and labelling steps read.
' CambiarParte and PreguntarParte set the active part on Visor1.Logistica and then call
' RellenaArticulos. RellenaArticulos picks one of several article queries from the operation and
' the part, order or cutting filters, fills LVArticulos, restores a saved grid layout per query
' shape and clears the selected article.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports SW.Form
Imports SW.Form.Control
Imports SL
Imports StrControles
Imports StrExtensiones.Extensiones
Imports SW
Imports CalriRia.__Core.__Empresa.__Almacen
Imports StrTrazabilidad.StrT.Aspect
Imports StrTrazabilidad.StrT.Operaciones
Namespace StrTrazabilidad
Partial Friend Class FOpPesaje
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only for Piezas or PT operations when the PT_UsarOrdenProd setting is on. It offers
    ''' today's non-cancelled cutting orders on a touch picker and copies the chosen order's origin
    ''' data into the form. Returns True only when an order was picked and its row was found. Every
    ''' other path returns False.
    ''' </summary>
    Public Function SeleccionarOrdenProduccion() As Boolean
        If _Operacion = TiposOperacion.Piezas OrElse _Operacion = TiposOperacion.PT Then
            If ModGlobal._ST.Core.ParametroConfiguracion("PT_UsarOrdenProd").A_Boolean() Then
                Dim Sql = "Select OrdenProd, Nombre FROM P_OrdenProd"
                Sql += " WHERE FechaAnulacion Is NULL"
                Sql += " And TipoOrden='Despiece'"
                ' Both bounds are today's date, so CondicionFechas limits the list to orders for
                ' the current day.
                Sql += ModGlobal._Sesion.Db.SQL.CondicionFechas("Fecha", Format(Now, "d"), Format(Now, "d"), True, False)
                Dim Dt = ModGlobal._Sesion.Db.DataTable(Sql)
                If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                Else
                    ' An empty result from the picker counts as cancelled, and nothing else is
                    ' loaded.
                    _OrdenProd = ModGlobal._ST.Core.Utilidades.W_SeleccionTactil("Seleccione ORDEN DE PRODUCCION", Dt, "")
                    If _OrdenProd <> "" Then
                        Sql = "SELECT LoteDespiece,PaisOrigen,PaisCrianza,FechaSacrificio,TipoAnimal,LoteSacrificio,NrsDespiece,NrsSacrificio"
                        Sql += " FROM P_OrdenProd"
                        Sql += " WHERE OrdenProd=" & _OrdenProd.SQL_EntreComillas("'")
                        Dim dr = ModGlobal._Sesion.Db.DimeDataRow(Sql)
                        If dr Is Nothing Then
                            MsgBox("La orden de producción " & _OrdenProd & " NO está definida correctamente. Lote incorrecto")
                        Else
                            ' The cutting lot always goes to TLote2. TLote also gets it only if it
                            ' is numeric, so a lot such as "A12" fills TLote2 alone and TLote
                            ' keeps its old value.
                            Dim L1 = dr("LoteDespiece").ToString
                            TLote2.Text = L1
                            If IsNumeric(L1) Then
                                TLote.Text = L1
                            End If
                            ' PaisOri is overwritten even with an empty value. The rearing country
                            ' and the registry numbers below change only when the order holds a
                            ' non-empty value, so earlier values survive blanks.
                            PaisOri = dr("PaisOrigen").ToString
                            Dim PC = dr("PaisCrianza").ToString
                            If PC <> "" Then
                                PaisCri = PC
                            End If
                            If IsDate(dr("FechaSacrificio")) Then
                                ' A slaughter date whose year is 2000 or earlier is ignored, and
                                ' the previous FechaSacrificio is kept.
                                If CDate(dr("FechaSacrificio")).Year > 2000 Then
                                    FechaSacrificio = Format(CDate(dr("FechaSacrificio")), "d")
                                End If
                            End If
                            frmDatosOrigen.LoteOrigen = dr("LoteSacrificio").ToString
                            _PartidaT = dr("TipoAnimal").ToString
                            Dim NuevoNrsDespiece = dr("NrsDespiece").ToString
                            If NuevoNrsDespiece <> "" Then
                                NrsDes = NuevoNrsDespiece
                            End If
                            Dim MAD = dr("NrsSacrificio").ToString
                            If MAD <> "" Then
                                NrsMat = MAD
                            End If
                            Return True
                        End If
                    End If
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Before touch-point weighing starts, the registration type is forced to box (CJ), and the
    ''' user is told when it had to be changed.
    ''' </summary>
    Private Function IniciarPuntoIdMelvavel() As Boolean
        Try

            If Visor1.Logistica.TipoRegistro <> CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ Then
                MsgBox("Para pesar desde el punto ID es necesario que el tipo de registro sea caja:  CJ")
                Visor1.Logistica.TipoRegistro = CalriRia.__Core.__Empresa.__Produccion.__TiposRegistros.tiposRegistro.CJ
            End If
            If Visor1.Logistica.DestararUnidades Then
            End If

            _escaneandoTorres = True
            Throw New Exception("No implementado")
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Puts the given lot in TLote2 and, for the company flagged by EsMELVAVEL, reads that lot's
    ''' origin data for the current article through DimeDatosLote. Returns True for any non-empty
    ''' lot, even when the company flag is off. An empty lot shows a prompt and returns False.
    ''' </summary>
    Public Function CambiarLoteMELVAVEL(lote As String, Optional fechaForzada As String = "") As Boolean
        Try
            If lote <> "" Then
                TLote2.Text = lote
                If ModGlobal._ST.Core.Sistema.Empresa.EsMELVAVEL Then
                    Dim CodArticulo = TCodArticulo.Text
                    Dim FechaSacrificio As String = ""
                    ' These two dates start at the Date default (year 1) and are only read after
                    ' DimeDatosLote. The year > 2010 checks below therefore skip any value the
                    ' lookup left unset.
                    Dim FechaDespiece As Date
                    Dim FechaEnvasado As Date
                    ModGlobal._ST.Core.SGI.DimeDatosLote(lote, CodArticulo, FechaDespiece, Me.PaisOri, Me.PaisCri, Me.PaisMat, Me.NrsMat, Me.PaisDes, Me.NrsDes, FechaSacrificio, FechaEnvasado)
                    If IsDate(FechaSacrificio) Then
                        Me.FechaSacrificio = Format(CDate(FechaSacrificio), "d")
                    End If
                    ' A valid caller-supplied date whose year is after 2010 replaces the cutting
                    ' date from the lot data.
                    If IsDate(fechaForzada) Then
                        If CDate(fechaForzada).Year > 2010 Then
                            FechaDespiece = CDate(fechaForzada)
                        End If
                    End If

                    ' LFecha prefers the packing date, then the cutting date, and stays unchanged
                    ' if neither passes the year check. Example: packing date left at year 1 and
                    ' forced date valid, so LFecha shows the forced date.
                    If FechaEnvasado.Year > 2010 Then
                        LFecha.Text = Format(FechaEnvasado, "d")
                    ElseIf FechaDespiece.Year > 2010 Then
                        LFecha.Text = Format(FechaDespiece, "d")
                    End If

                End If
                Return True
            Else
                Util.DarMensaje("¿Lote?")
            End If
            Return False
        Catch ex As Exception
            Util.MostrarError(ex)
            Return False
        End Try
    End Function

#Region "Clasificador"
    ''' <summary>
    ''' Looks up the classifier assigned to this station's Puesto. If one exists, it stores its
    ''' code, turns off the label-count question and shows the classifier counter starting at "0"
    ''' with its colour. No row leaves the form unchanged.
    ''' </summary>
    Private Function GARRITIX_IniciarClasificador() As Boolean
        Try
            Dim Filtro As String = "Puesto=" & ModGlobal._Sesion.Db.SQL.PonComillas(ModGlobal._ST.Core.Puesto)
            Dim Dr = ModGlobal._Sesion.Produccion.Clasificadores.DataRow_C(Filtro)
            If Dr IsNot Nothing Then
                _ClasificadorCodigo = Dr("Clasificador").ToString
                ChPreguntarNumeroEtiquetas.Checked = False

                Dim NumeroDestinos = ModGlobal._Sesion.Db.A_Integer(Dr("NumeroDestinos"))
                Dim IP = Dr("IP").ToString
                Dim Puerto = ModGlobal._Sesion.Db.A_Integer(Dr("Puerto"))
                Dim Rack = ModGlobal._Sesion.Db.A_Integer(Dr("Rack"))
                Dim Slot = ModGlobal._Sesion.Db.A_Integer(Dr("Slot"))
                Dim DBcaja = ModGlobal._Sesion.Db.A_Integer(Dr("DB"))
                Dim DirIDposterior = ModGlobal._Sesion.Db.A_Integer(Dr("DirIdNuevo"))
                Dim DirCalle = ModGlobal._Sesion.Db.A_Integer(Dr("DirCalle"))
                Dim DirIDanterior = ModGlobal._Sesion.Db.A_Integer(Dr("DirIdAnterior"))
                Dim Milisegundos = ModGlobal._Sesion.Db.A_Integer(Dr("Milisegundos"))
                Dim CintaDB = ModGlobal._Sesion.Db.A_Integer(Dr("CintaDB"))
                Dim CintaDir = ModGlobal._Sesion.Db.A_Integer(Dr("CintaDir"))
                Dim CintaBit = ModGlobal._Sesion.Db.A_Integer(Dr("CintaBit"))
                Dim DirFlejado = ModGlobal._Sesion.Db.A_Integer(Dr("DirFlejado"))

                LClasificador.Visible = True
                LClasificador.Text = "0"
                ClasificadorColocarColor()
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
#End Region

#Region "Reagrupacion"
    ''' <summary>
    ''' Fills the form from the reception elements sent to the current regrouping. An empty
    ''' _Reagrupacion means no regrouping and returns True at once.
    ''' </summary>
    Private Function ColocaDatosReagrupacion() As Boolean
        Try
            If _Reagrupacion = "" Then Return True

            Dim Sql = "SELECT DISTINCT FECHA_PROD,COD_ARTICULO,LOTEORIGEN,LOTE2ORIGEN,SERIEPRORIGEN,TERCERO_INTERNO"
            Sql += " FROM ELEM_RECEPCION"
            Sql += " WHERE Destino='Reagrupacion'"
            Sql += " AND DestinoDetalle=" & ModGlobal._Sesion.Db.SQL.PonComillas(_Reagrupacion)
            Dim Dt = ModGlobal._Sesion.Db.DataTable(Sql)
            If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
            Else
                ' Only the first row is applied, whatever the row count.
                Select Case Dt.Rows.Count
                    Case 1
                        'OK
                    Case Else
                End Select
                Dim Dr = Dt.Rows(0)
                If IsDate(Dr(0)) Then LFecha.Text = Format(Dr(0), "d")
                ' The article is changed before the lot fields are set, so later code sees the new
                ' article together with the regrouping lot.
                CambiarCodArticulo(Dr(1).ToString)
                TLote.Text = Dr(2).ToString
                ' An existing TLote2 value wins over the origin lot from the regrouping.
                If TLote2.Text = "" Then
                    TLote2.Text = Dr(3).ToString
                End If
                TSeriePr.Text = Dr(4).ToString
                CoTerceroInterno.Text = Dr(5).ToString
                ' A missing lot or "0" is replaced by the two-digit year followed by the Julian
                ' day padded to three digits. For example, day 5 of year YY gives "YY005".
                If TLote.Text = "" Or TLote.Text = "0" Then TLote.Text = Format(Now, "yy") & Format(SL.Datos.Fecha.DiaJuliano(Now), "000")
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
#End Region

#Region "Partes"

    ''' <summary>
    ''' Makes NuevoParte the active part and copies its header data into the form. Unless told to
    ''' skip it, the article list is then rebuilt for that part.
    ''' </summary>
    Private Function CambiarParte(NuevoParte As String, Optional OmitirRellenarArticulos As Boolean = False) As Boolean
        Try
            ' On a real change, client, part line and part type are cleared first, so no data from
            ' the previous part carries over.
            If Parte <> NuevoParte Then
                _CodCliente = ""
                LCliente.Text = ""
                Visor1.Logistica.LineaParte = 0
                _ParteTipo = ""
            End If
            Visor1.Logistica.Parte = NuevoParte
            If Parte <> "" Then
                ChParteCompleto.Visible = True
            Else
                ChParteCompleto.Visible = False
            End If

            ' This is a column list passed to DimeDatos, not a full query. The F(n) indexes below
            ' follow its order, so a column added or moved here must be matched there.
            Dim Sql = "FECHA,LOTE,SERIE,COD_CLIENTE,COD_CENTRO_CLI,FECHA_DESPIECE,PARTIDA,FECHA_SACRIFICIO,NRS_MATADERO,NRS_SALA,PAIS_ORIGEN,PAIS_CRIANZA,PAIS_MATANZA,PAIS_DESPIECE"
            Dim F = StrT.Operaciones.Partes.DimeDatos(Parte, Sql)
            If F Is Nothing Then
            Else
                LParte.Text = Parte
                ' A part without a valid date shows today's date instead.
                If IsDate(F(0)) Then
                    LFecha.Text = Format(F(0), "d")
                Else
                    LFecha.Text = Format(Now, "d")
                End If
                TLote.Text = F(1).ToString
                LSerie.Text = F(2).ToString
                LCliente.Text = F(3).ToString
                _CodCentroCliente = F(4).ToString
                If IsDate(F(7)) Then
                    FechaSacrificio = Format(CDate(F(7)), "d")
                End If
                ' As in the order selection, registry numbers and countries are replaced only by
                ' non-empty values.
                Dim MAD = F(8).ToString
                If MAD <> "" Then NrsMat = MAD
                Dim SAL = F(9).ToString
                If SAL <> "" Then NrsDes = SAL
                Dim PO = F(10).ToString
                If PO <> "" Then PaisOri = PO
                Dim PC = F(11).ToString
                If PC <> "" Then PaisCri = PC
                Dim PRODM = F(12).ToString
                If PRODM <> "" Then PaisMat = PRODM
                Dim PRODSAL = F(13).ToString
                If PRODSAL <> "" Then PaisDes = PRODSAL
            End If
            ' The type letter selects the origin-detail text. Any other value, including the empty
            ' type left after a part change, leaves CoDetalleOrigen as it was.
            Select Case _ParteTipo
                Case "D"
                    CoDetalleOrigen.Text = "Despiece"
                Case "F"
                    CoDetalleOrigen.Text = "Fileteado"
                Case "P"
                    CoDetalleOrigen.Text = "Pulido"
            End Select

            If Not OmitirRellenarArticulos Then
                RellenaArticulos()
            End If

            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Asks for a part, starting from the current one and the current part type. Returns True when
    ''' the prompt is cancelled or gives an empty part, so callers only see False when an error
    ''' occurred.
    ''' </summary>
    Private Function PreguntarParte(Optional OmitirRellenarArticulos As Boolean = False) As Boolean
        Try
            Dim NuevoParte = Parte
            If StrT.Operaciones.Partes.PreguntarParte(_ParteTipo, NuevoParte) Then
                If NuevoParte <> "" Then
                    Return CambiarParte(NuevoParte, OmitirRellenarArticulos)
                End If
            End If
            Return True
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Starts the label component with the label type from DimeTipoEti and a printer number that
    ''' depends on the operation. It is read from EtiquetadoraPT, EtiquetadoraPiezas or
    ''' EtiquetadoraRecep; other operations use 0.
    ''' </summary>
    Private Function CargarEtiquetas() As Boolean
        Try
            Dim Tipo = DimeTipoEti()
            Dim Etiquetadora As Integer = 0
            If _Operacion = TiposOperacion.PT Then
                Etiquetadora = ModGlobal._ST.Core.ParametroConfiguracion("EtiquetadoraPT").A_Integer
            ElseIf _Operacion = TiposOperacion.Piezas Then
                Etiquetadora = ModGlobal._ST.Core.ParametroConfiguracion("EtiquetadoraPiezas").A_Integer
            ElseIf _Operacion = TiposOperacion.Recepcion Then
                Etiquetadora = ModGlobal._ST.Core.ParametroConfiguracion("EtiquetadoraRecep").A_Integer
            End If
            StrEtiquetado1.Iniciar(ModGlobal._ST.Core, Tipo, "", Etiquetadora)
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the article query for the current state and fills LVArticulos. For PT and Piezas the
    ''' checks run in a fixed order: sales order, then part, then the warehouse flag, then cutting
    ''' code, then article group type, then plain finished products. The first match decides the
    ''' query.
    ''' </summary>
    Private Function RellenaArticulos() As Boolean
        Try
            ' The layout name starts from the operation and gains a suffix per branch, so each
            ' query shape keeps its own saved columns. For example, Piezas with a part gives
            ' "PT_PIEZAS_PARTE".
            _NombreLayoutArticulos = "PT_" & _Operacion.ToString.ToUpper
            Dim Sql As String = ""
            Select Case _Operacion
                Case TiposOperacion.PT, TiposOperacion.Piezas
                    If _CodPedidoVenta = "" Then
                        If Parte <> "" Then
                            _NombreLayoutArticulos &= "_PARTE"
                            ' The aliases give part lines the same article code and name columns
                            ' as the other queries. The two NULLs line LINEA up as the fifth
                            ' column.
                            Sql = "SELECT COD_CAJAS AS COD_ARTICULO,ARTICULO AS NOMBRE,NULL,NULL,LINEA FROM TB_PARTES_PT WHERE PARTE=" & _Sesion.Db.SQL.PonComillas(Parte)
                            ' Unless the whole part is requested, only lines with no station or
                            ' assigned to this station are listed.
                            If ChParteCompleto.Checked Then
                            Else
                                Sql &= " AND (PUESTO IS NULL OR PUESTO=" & _Sesion.Db.SQL.PonComillas(ModGlobal._ST.Core.Puesto) & ")"
                            End If
                            If _CodArticulos <> "" Then
                                ' _CodArticulos is inserted as is inside IN (...), so it must
                                ' already be a comma-separated list of quoted codes.
                                Sql &= " AND COD_CAJAS IN (" & _CodArticulos & ")"
                            End If
                            Sql &= " ORDER BY LINEA"
                        ElseIf _AlmacenMecalux Then
                            _NombreLayoutArticulos &= "_MECA"
                            Sql = "SELECT COD_ARTICULO,NOMBRE FROM ARTICULOS WHERE CH_ALM_MECALUX=1 AND FECHA_BLOQUEO IS NULL"
                            If _Familia <> "" Then Sql &= " AND FAMILIA=" & _Sesion.Db.SQL.PonComillas(_Familia)
                            If _CodArticulos <> "" Then
                                Sql &= " AND COD_ARTICULO IN (" & _CodArticulos & ")"
                            End If
                            Sql &= " ORDER BY COD_ARTICULO"
                        ElseIf TDespiece.Text <> "" Then
                            _NombreLayoutArticulos &= "_DESPIECE"
                            Dim Filtro As String = ""
                            Dim Orden = "A.COD_ARTICULO"
                            ' With a parent article, its element rows are listed in cutting order
                            ' without DISTINCT. Without one, DISTINCT merges articles that appear
                            ' in several parents.
                            If TDespiecePadre.Text <> "" Then
                                Filtro &= " AND D.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(TDespiecePadre.Text)
                                Orden = "D.ORDEN,A.COD_ARTICULO"
                                Sql = "SELECT"
                            Else
                                Sql = "SELECT DISTINCT"
                            End If
                            Sql &= " A.COD_ARTICULO,A.NOMBRE FROM ARTICULOS A JOIN TB_DESPIECE_ELEM D"
                            Sql &= " ON A.COD_ARTICULO=D.COD_ELEMENTO"
                            Sql &= " WHERE D.COD_DESPIECE=" & _Sesion.Db.SQL.PonComillas(TDespiece.Text) & " AND A.FECHA_BLOQUEO IS NULL"
                            Sql &= Filtro
                            If _CodArticulos <> "" Then
                                Sql &= " AND A.COD_ARTICULO IN (" & _CodArticulos & ")"
                            End If
                            Sql &= " ORDER BY " & Orden
                        Else
                            If TipoGrupoArticulos <> "" Then
                                _NombreLayoutArticulos &= "_PRODUCCION"
                                Sql = "SELECT A.COD_ARTICULO,A.NOMBRE FROM ARTICULOS A"
                                Sql &= " JOIN UT_GRUPOSLIN G ON G.CODIGO=A.COD_ARTICULO"
                                Sql &= " WHERE G.TipoGrupo=" & TipoGrupoArticulos.SQL_EntreComillas("'")
                                If _grupoArticulos <> "" Then
                                    Sql &= " AND G.Grupo=" & _grupoArticulos.SQL_EntreComillas("'")
                                End If
                                Sql &= " AND A.CH_PRODUCTO_TERMINADO=1 And A.FECHA_BLOQUEO IS NULL "
                                If _Familia <> "" Then Sql &= " And A.FAMILIA=" & _Sesion.Db.SQL.PonComillas(_Familia)
                                If TSeriePr.Text <> "" Then
                                    ' The series filter is applied only when the checkbox is
                                    ' ticked and a series is entered.
                                    If ChFiltrarArticulosPorSerie.Checked Then
                                        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("A", "SERIE_PR", TSeriePr.Text, False, False, ";")
                                    End If
                                End If
                                If _CodArticulos <> "" Then
                                    Sql &= " And A.COD_ARTICULO In (" & _CodArticulos & ")"
                                End If
                                Sql &= " ORDER BY G.Orden,A.COD_ARTICULO"
                            Else
                                _NombreLayoutArticulos &= "_PRODUCCION"
                                Sql = "Select COD_ARTICULO,NOMBRE FROM ARTICULOS WHERE CH_PRODUCTO_TERMINADO=1 And FECHA_BLOQUEO Is NULL "
                                If _Familia <> "" Then Sql &= " And FAMILIA=" & _Sesion.Db.SQL.PonComillas(_Familia)
                                If TSeriePr.Text <> "" Then
                                    If ChFiltrarArticulosPorSerie.Checked Then
                                        Sql &= _Sesion.Db.SQL.DimeFiltroSucesivo("", "SERIE_PR", TSeriePr.Text, False, False, ";")
                                    End If
                                End If
                                If _CodArticulos <> "" Then
                                    Sql &= " And COD_ARTICULO In (" & _CodArticulos & ")"
                                End If
                                Sql &= " ORDER BY COD_ARTICULO"
                            End If
                        End If
                    Else
                        _NombreLayoutArticulos &= "_EXP"
                        ' For a sales order, the seventh and eighth columns are the units and
                        ' weight still pending: ordered minus real. For example, 10 units with 4
                        ' done shows 6.
                        Sql = "Select COD_ARTICULO,CONCEPTO,UDS,PESO,UD_REAL,KG_REAL,UDS-UD_REAL,PESO-KG_REAL,SIGES_NMLINEA,DESCRIPCION FROM " & ModGlobal._ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodPedidoVenta)
                        Sql &= " ORDER BY SIGES_NMLINEA"
                    End If
                Case TiposOperacion.Recepcion
                    If _EsNuevoPedidoCompra Then
                        _NombreLayoutArticulos &= "_NUEVO"
                        ' The zero columns give new purchase receptions the same nine-column shape
                        ' as existing order lines.
                        Sql = "Select COD_ARTICULO,NOMBRE,0,0,0,0,0,0,0 FROM ARTICULOS WHERE CH_RECEPCION=1 "
                        If _Familia <> "" Then Sql &= " And FAMILIA=" & _Sesion.Db.SQL.PonComillas(_Familia)
                        If _CodArticulos <> "" Then
                            Sql &= " And COD_ARTICULO In (" & _CodArticulos & ")"
                        End If
                        Sql &= " ORDER BY COD_ARTICULO"
                    Else
                        ' Here the difference is real minus ordered, the reverse of the sales
                        ' query, so over-delivery shows as positive.
                        Sql = "Select COD_ARTICULO,CONCEPTO,UDS,KGS,UD_REAL,KG_REAL,UD_REAL-UDS,KG_REAL-KGS,NUM_LINEA FROM TB_ALBC_LIN WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(_CodPedidoCompra)
                        Sql &= " ORDER BY NUM_LINEA"
                    End If
                Case TiposOperacion.Deposito
                    _NombreLayoutArticulos &= "_NUEVO"
                    Sql = "Select COD_ARTICULO,NOMBRE,0,0,0,0,0,0,0 FROM ARTICULOS WHERE CH_DEPOSITO=1 "
                    If _Familia <> "" Then Sql &= " And FAMILIA=" & _Sesion.Db.SQL.PonComillas(_Familia)
                    If _CodArticulos <> "" Then
                        Sql &= " And COD_ARTICULO In (" & _CodArticulos & ")"
                    End If
                    Sql &= " ORDER BY COD_ARTICULO"
            End Select
            If Sql <> "" Then
                _Sesion.Db.LV_Rellenar(LVArticulos, Sql, Nothing, Nothing, True, 0, True, False)
                ' A failing layout read is swallowed, so the list still fills, but LVArticulos is
                ' not made visible in that case.
                Try
                    LV.LayoutLeer(LVArticulos, _NombreLayoutArticulos, "")
                    LVArticulos.Visible = True
                Catch ex As Exception
                End Try
                ' After a refill the selected article is cleared, so no stale selection stays from
                ' the previous list.
                CambiarCodArticulo("")
                ' Touch buttons are rebuilt only while the touch tab is shown.
                If XtraTabC.SelectedTabPage Is XtraTabPageTactil Then
                    RellenaBotonesTactil()
                End If
                Return True
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

End Class
End Namespace
