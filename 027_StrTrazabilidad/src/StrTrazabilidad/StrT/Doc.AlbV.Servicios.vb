' Handles service-side tasks for sales delivery notes, all through database calls on the notes'
' header and line tables. One routine lets the user pick a delivery driver and then reassign it
' note by note, by series and number, in a loop. Another builds a services delivery note from a
' closed depot-release note and links it back to the source through COD_FACTURA. Two more routines
' share the same filters to find past prices for an article: one returns the latest price, and the
' other shows up to a hundred of them in a grid.
Imports System.Windows.Forms
Imports System.Data
Imports CalriRia._Almacen
Imports PelvoTra
Imports NorsaNia._Maestro
Imports System.Data.OleDb
Imports DevExpress.Utils.Drawing
Imports StrSquare
Imports CalriRia
Imports StrSincro
Imports StrSincro.Recepcionador

Namespace StrTrazabilidad.StrT
Partial Public Class Doc

#Region "ALBARANES"

    Partial Friend Class AlbV
        Public Shared Function ModificarRepartidor() As Boolean
            Try
                ' If the driver picker returns an empty code, the user is told the action was
                ' cancelled and nothing is asked or changed.
                Dim CodRepartidor As String = _ST.Core.Empresa.Personal.WinPantallaSeleccionarRepartidor(Nothing, False)
                If CodRepartidor <> "" Then
                    ' The series is asked for only once, so every number entered in the loop below
                    ' is matched against this same series.
                    Dim SerieModif As String = InputBox("SERIE de los albaranes a los que vamos a reasignar el repartidor:")
                    ' The loop only ends when the number prompt returns False. Each accepted
                    ' number either updates one note or is silently skipped.
                    While True
                        Dim NumMod As String = ""
                        If SW.Util.StrInputBox("Nº de albarán", NumMod, True, False, "", False, False, False, False) Then
                            ' A non-numeric entry makes CInt throw. The outer Catch then shows the
                            ' error, and the whole loop ends.
                            Dim Num As Integer = CInt(NumMod)
                            If Num > 0 Then
                                Dim sql As String = "SELECT COD_PEDIDO,REPARTIDOR FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " WHERE"
                                sql = sql + " SIGES_CDDELEGA=" + _Sesion.Db.SQL.PonComillas(_ST.Core.Sistema.Empresa.Delegacion)
                                sql = sql + " AND SIGES_CDSERIE=" + _Sesion.Db.SQL.PonComillas(SerieModif)
                                ' The fiscal year is the last two digits of the working date's
                                ' year, so only notes from the current exercise can match.
                                sql = sql + " AND SIGES_CDEJERCI='" + Format(_ST.Core.Fecha, "yy") + "'"
                                sql = sql + " AND SIGES_CDNUMERO=" + CStr(Num)
                                Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                                    Dim CodDoc As String = dt.Rows(0)(0).ToString
                                    Dim CodRepartidorAct As String = dt.Rows(0)(1).ToString
                                    ' The update runs only when the driver actually differs and
                                    ' the note is not yet conformed. In either of the other cases
                                    ' nothing happens and no message is shown.
                                    If CodRepartidor <> CodRepartidorAct Then
                                        If _ST.Core.Empresa.Docs.AlbV.EstaConformado(CodDoc, Nothing) = False Then
                                            ' The update is keyed by COD_PEDIDO, taken from the
                                            ' row found above, rather than by series and number.
                                            sql = "UPDATE " + _ST.Core.Empresa.Docs.TablaAlbVCab + " SET REPARTIDOR=" + _Sesion.Db.SQL.PonComillas(CodRepartidor)
                                            sql = sql + " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodDoc)
                                            If _Sesion.Db.EjecutarSql(sql, False) Then
                                                SW.Util.DarMensaje("CAMBIADO")
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            Exit While
                        End If
                    End While
                Else
                    SW.Util.DarMensaje("Cancelado")
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        Public Shared Function GenerarAlbaranServicios(CodPedido As String) As String
            Dim NCli As String = ""
            Dim ModDoc As String = ""
            ' A non-empty third-party code means the source note exists. ModDoc and NCli are
            ' passed in here and later used as the document model and the centre code for the new
            ' header and for the centre lookup.
            Dim CodTercero As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(CodPedido, ModDoc, NCli, "", "")
            If CodTercero <> "" Then
                ' Only notes whose action type is "D" qualify as depot releases. The closed check
                ' comes next, so both conditions must hold before any data is read.
                If _ST.Core.Empresa.Docs.AlbV.DimeTipoAccion(CodPedido) <> "D" Then
                    MsgBox("El albarán " + CodPedido + " no corresponde a una salida de depósito.")
                    Return ""
                End If
                If _ST.Core.Empresa.Docs.AlbV.EstaCerrado(CodPedido, Nothing, False, False, "", "", "", "") = False Then
                    MsgBox("El documento " + CodPedido + " no está cerrado")
                    Return ""
                End If
                ' COD_FACTURA on the source header stores the code of the services note generated
                ' from it. A non-empty value stops a second generation, and the user can open the
                ' existing note instead.
                Dim CodFacturaServ As String = DimeValorCampo(CodPedido, "COD_FACTURA")
                If CodFacturaServ <> "" Then
                    If MsgBox("Ya estaba generado el albarán de servicios para el documento " + CodPedido + ". ¿Desea verlo?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(CodFacturaServ, Nothing)
                    End If
                    Return ""
                End If
                ' The lines are read in line-number order, so the services lines are written in
                ' the same order as the source lines.
                Dim sql As String = "SELECT L.* FROM " + _ST.Core.Empresa.Docs.TablaAlbVLin + " L"
                sql = sql + " WHERE L.COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                sql = sql + " ORDER BY L.SIGES_NMLINEA"
                Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                ' The variable c counts the source lines whose article is flagged as maquila. Only
                ' those lines produce services lines later.
                Dim c As Integer = 0
                If dt IsNot Nothing Then

                    ' This first pass only validates. A missing article cancels everything, and a
                    ' non-maquila article needs a Yes from the user to continue. Nothing is
                    ' written until this pass finishes.
                    For Each r As DataRow In dt.Rows
                        Dim CodArticulo As String = r("COD_ARTICULO").ToString
                        Dim Vr As Object() = Datos.Articulos.DimeValorCampos(CodArticulo, "EsMaquila")
                        If Vr Is Nothing Then
                            MsgBox("Proceso cancelado." &
                                   "NO ENCONTRADO EL ARTÍCULO " + CodArticulo)
                            Return ""
                        Else
                            If _Sesion.Db.A_Boolean(Vr(0)) Then
                                c = c + 1
                            Else
                                If MsgBox("EL ARTÍCULO " + CodArticulo + " NO ESTA MARCADO COMO DE MAQUILA. ¿DESEA CONTINUAR?",
                                   MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                    Return ""
                                End If
                            End If
                        End If
                    Next

                    ' Lines that were confirmed but are not maquila do not count. For example,
                    ' three lines with none flagged still cancel the process.
                    If c = 0 Then
                        MsgBox("NO HAY NINGUN ARTICULO DE FACTURACIÓN." &
                               " PROCESO CANCELADO")
                        Return ""
                    End If


                    Dim SerieNumero As String = _ST.Core.Empresa.Docs.AlbV.DimeSerieNumero(CodPedido, "", 0)
                    Dim NombreCentro = DimeValorCampo(CodPedido, "NOMBRE_CENTRO")
                    ' With a source numbered, for example, "A 15" and a centre name, the
                    ' observations become "Servicios correspondientes al albarán A 15 de " plus
                    ' the centre name.
                    Dim Observaciones As String = "Servicios correspondientes al albarán " + SerieNumero
                    If NombreCentro <> "" Then Observaciones = Observaciones + " de " + NombreCentro
                    Dim CodCentro As String = NCli
                    Dim FechaEntrega As Date = _ST.Core.Empresa.Docs.AlbV.DimeFechaEntrega(CodPedido)
                    ' When the AlbVMaquilaSinCentro setting is true, the header is written without
                    ' a centre. NCli is still used below to look up the centre's maquila articles.
                    If _ST.Core.ParametroConfiguracion("AlbVMaquilaSinCentro").A_Boolean Then
                        CodCentro = ""
                    End If
                    ' Both date arguments get the source's delivery date. An empty return code
                    ' means the header was not created.
                    Dim CodF As String = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", CodTercero, CodCentro, FechaEntrega,
                                                                                   FechaEntrega, ModDoc, _ST.Core.Empresa.Moneda,
                                                                                    "", 0, False, Observaciones,
                                                                                    "", "", "", False, "", 0, "", False,
                                                                                    "", "", "", "", "", "", "", "", "", "",
                                                                                    False, "", "", "", "", "",
                                                                                    "", "", False, "", False)
                    If CodF <> "" Then
                        ' The link back to the source is stored before any line is written. If the
                        ' process stops partway, a later call still finds COD_FACTURA set and will
                        ' not generate again.
                        sql = "UPDATE " + _ST.Core.Empresa.Docs.TablaAlbVCab + " SET COD_FACTURA=" + _Sesion.Db.SQL.PonComillas(CodF)
                        sql = sql + " WHERE COD_PEDIDO=" + _Sesion.Db.SQL.PonComillas(CodPedido)
                        _Sesion.Db.EjecutarSql(sql, False)

                        ' This second pass reads the articles again, adding ART_MAQUILA. An
                        ' article missing now only shows a message, and the loop goes on.
                        For Each r As DataRow In dt.Rows
                            Dim CodArticulo As String = r("COD_ARTICULO").ToString
                            Dim Vr As Object() = Datos.Articulos.DimeValorCampos(CodArticulo, "EsMaquila,ART_MAQUILA")
                            If Vr Is Nothing Then
                                MsgBox("NO ENCONTRADO EL ARTÍCULO " + CodArticulo)
                            Else
                                If _Sesion.Db.A_Boolean(Vr(0)) Then
                                    Dim Uds As Double = _Sesion.Db.A_Double(r("UDS"))
                                    Dim Kgs As Double = _Sesion.Db.A_Double(r("PESO"))
                                    Dim Uds_R As Double = _Sesion.Db.A_Double(r("UD_REAL"))
                                    Dim Kgs_R As Double = _Sesion.Db.A_Double(r("KG_REAL"))
                                    Dim CodArtMaquila As String = Vr(1).ToString
                                    ' Each maquila line becomes a line for its linked ART_MAQUILA
                                    ' article, carrying the source units, weight, real units and
                                    ' real kilos. If no article is linked, the line is skipped.
                                    If CodArtMaquila <> "" Then
                                        _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(CodF, Now, CodArtMaquila, "", "", "",
                                                                                     Uds, Kgs, 0, "", Uds_R, Kgs_R, 0, 0,
                                                                                     "", "", "", False, 0, 0, "")
                                    End If
                                End If
                            End If

                        Next

                        ' The source header totals can add up to three extra lines, each taken
                        ' from the centre's configuration and each written only when both its
                        ' article code and its total are non-zero.
                        Dim VTot As Object() = DimeValorCampos(CodPedido, "N_BULTOS,TOTAL_KGS,TOTAL_UDS")
                        If VTot IsNot Nothing Then
                            Dim TotBultos As Double = _Sesion.Db.A_Double(VTot(0))
                            Dim TotKgs As Double = _Sesion.Db.A_Double(VTot(1))
                            Dim TotUds As Double = _Sesion.Db.A_Double(VTot(2))
                            Dim V1 As Object() = Datos.Terceros.Centros.DimeDatos1(CodTercero, NCli, ModDoc, "MAQ_ART_KG,MAQ_ART_UD,MAQ_ART_EL")
                            If V1 IsNot Nothing Then
                                Dim CodArtKg As String = V1(2).ToString
                                ' The article in the third requested column (MAQ_ART_EL) is
                                ' written with the bundle total as its real units.
                                If CodArtKg <> "" And TotBultos <> 0.0 Then
                                    _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(CodF, Now, CodArtKg, "", "", "",
                                                                                 0, 0, 0, "", TotBultos, 0, 0, 0,
                                                                                 "", "", "", False, 0, 0, "")
                                End If
                                Dim CodArtUd As String = V1(0).ToString
                                ' The article in the first requested column (MAQ_ART_KG) is
                                ' written with the kilo total as its real kilos.
                                If CodArtUd <> "" And TotKgs <> 0.0 Then
                                    _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(CodF, Now, CodArtUd, "", "", "",
                                                                                 0, 0, 0, "", 0, TotKgs, 0, 0,
                                                                                 "", "", "", False, 0, 0, "")
                                End If
                                Dim CodArtEl As String = V1(1).ToString
                                ' The article in the second requested column (MAQ_ART_UD) is
                                ' written with the unit total as its real units.
                                If CodArtEl <> "" And TotUds <> 0.0 Then
                                    _ST.Core.Empresa.Docs.AlbV.GrabarLineaPedido(CodF, Now, CodArtEl, "", "", "",
                                                                                 0, 0, 0, "", TotUds, 0, 0, 0,
                                                                                 "", "", "", False, 0, 0, "")
                                End If
                            End If
                        End If
                        ' The recalculation runs after every line has been written, so it covers
                        ' both the per-line and the total-based lines.
                        _ST.Core.Empresa.Docs.AlbV.Calcula(CodF, False, True)
                        Return CodF
                    Else
                        MsgBox("Error generando el albarán de servicios para el documento " + CodPedido)
                        Return ""
                    End If
                Else
                    MsgBox("No hay líneas")
                    Return ""
                End If

            Else
                ' An empty third-party code returns "" without any message.
                Return ""
            End If
        End Function

        ''' <summary>
        ''' Returns the price of the most recent delivery for the article within a look-back window,
        ''' narrowed by any non-empty type, third-party or centre filter. If no row matches or an
        ''' error occurs, the function falls through to the Double default of 0.
        ''' </summary>
        Public Shared Function DimeUltimoPrecio(CodArticulo As String, TipoTercero As String, CodTercero As String, CodCentro As String) As Double
            Try
                If CodArticulo = "" Then
                    Return 0.0
                End If
                Dim sql As String = "SELECT TOP 1 L.PRECIO"
                sql = sql + " FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " C JOIN " + _ST.Core.Empresa.Docs.TablaAlbVLin + " L"
                sql = sql + " ON C.COD_PEDIDO=L.COD_PEDIDO"
                sql = sql + " WHERE L.COD_ARTICULO=" + _Sesion.Db.SQL.PonComillas(CodArticulo)

                If TipoTercero <> "" Then
                    sql = sql + " AND C.TIPO_TERCERO=" + _Sesion.Db.SQL.PonComillas(TipoTercero)
                End If
                If CodCentro <> "" Then
                    sql = sql + " AND C.COD_CENTRO=" + _Sesion.Db.SQL.PonComillas(CodCentro)
                End If
                If CodTercero <> "" Then
                    sql = sql + " AND C.COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(CodTercero)
                End If
                ' Zero-price lines and cancelled headers are excluded, so a free line can never be
                ' taken as the last price.
                sql = sql + " AND L.PRECIO>0 AND C.FECHA_ANULACION IS NULL"
                ' The window in days comes from AlbVComprUltimoPrDia, read as an absolute value. A
                ' setting of -30 gives 30 days, and 0 gives the fallback of 90 days.
                Dim DiasUltimoPrecios As Integer = Math.Abs(_ST.Core.ParametroConfiguracion("AlbVComprUltimoPrDia").A_Integer())
                If DiasUltimoPrecios = 0 Then DiasUltimoPrecios = 90
                sql = sql + " AND C.FECHA_ENTREGA>=" + _Sesion.Db.SQL.A_Fecha(DateAdd(DateInterval.Day, -DiasUltimoPrecios, Now), False)
                ' Sorting by delivery date descending with TOP 1 picks the newest qualifying line.
                ' Between lines with the same date, the choice is left to the database.
                sql = sql + " ORDER BY C.FECHA_ENTREGA DESC"
                Dim V As Object() = _Sesion.Db.DimeValorCampos(sql)
                If V IsNot Nothing Then
                    Return _Sesion.Db.A_Double(V(0))
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function

        ''' <summary>
        ''' This routine uses the same filters as DimeUltimoPrecio but applies no date window, and
        ''' it shows up to 100 rows in a grid. An empty article skips the query and returns the
        ''' Boolean default, False.
        ''' </summary>
        Public Shared Function PantallaUltimosPrecios(CodArticulo As String, _
                                                      Optional ByVal TipoTercero As String = "", Optional ByVal CodTercero As String = "",
                                                      Optional ByVal CodCentro As String = "") As Boolean
            Try
                If CodArticulo <> "" Then
                    Dim sql As String = "SELECT TOP 100 C.FECHA_ENTREGA FechaEntrega,L.PRECIO Precio,C.DIVISA Moneda,C.COD_TERCERO Cliente,C.NOMBRE_TERCERO Nombre,C.TIPO_TERCERO Tipo,C.COD_CENTRO Centro,C.NOMBRE_CENTRO NombreCentro"
                    sql = sql + ",L.UD_REAL Ud,L.KG_REAL Kg"
                    sql = sql + " FROM " + _ST.Core.Empresa.Docs.TablaAlbVCab + " C JOIN " + _ST.Core.Empresa.Docs.TablaAlbVLin + " L"
                    sql = sql + " ON C.COD_PEDIDO=L.COD_PEDIDO"
                    sql = sql + " WHERE L.COD_ARTICULO=" + _Sesion.Db.SQL.PonComillas(CodArticulo)

                    If TipoTercero <> "" Then
                        sql = sql + " AND C.TIPO_TERCERO=" + _Sesion.Db.SQL.PonComillas(TipoTercero)
                    End If
                    If CodCentro <> "" Then
                        sql = sql + " AND C.COD_CENTRO=" + _Sesion.Db.SQL.PonComillas(CodCentro)
                    End If
                    If CodTercero <> "" Then
                        sql = sql + " AND C.COD_TERCERO=" + _Sesion.Db.SQL.PonComillas(CodTercero)
                    End If
                    sql = sql + " AND L.PRECIO>0 AND C.FECHA_ANULACION IS NULL"
                    sql = sql + " ORDER BY C.FECHA_ENTREGA DESC"

                    Dim Titulo As String = "Últimos precios de " + CodArticulo + "-" + _ST.Core.Empresa.Articulos.DimeNombre(CodArticulo)
                    ' The grid's result is returned directly. "AlbV_UltPrecios" and "01" are
                    ' passed through as they stand, alongside the title built from the article
                    ' code and its name.
                    Return DorraLor.XtraGridManager.MostrarGrid_Listado(Titulo, sql, "", _Sesion.Db, "", "AlbV_UltPrecios", "01", False, Nothing)
                End If
            Catch ex As Exception
                SW.Util.MostrarError(ex, "")
            End Try
        End Function
    End Class

#End Region

End Class
End Namespace
