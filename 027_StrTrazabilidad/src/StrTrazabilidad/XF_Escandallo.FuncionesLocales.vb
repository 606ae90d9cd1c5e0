' Builds SQL filter conditions from the escandallo form's controls and uses them to open detail
' lists and run bulk price updates. DimeFiltro is the hub: given a table alias and a mode ("MP" or
' "PT"), it reads the date range, text boxes, combos and check boxes, and returns one condition
' string plus a readable summary through its ByRef Info argument. VerDetalleMP and VerDetallePT
' hand that condition to the element list screen. The three price handlers embed it in UPDATE ...
' FROM statements over the table from DimeTabla, so the alias passed to DimeFiltro must match an
' alias in that statement. The remaining handlers toggle control visibility, copy one combo value
' into another and empty the grid lists on closing.
Imports System.Deployment.Internal.CodeSigning
Imports System.Security.Cryptography
Imports PelvoTra
Imports DorraLor
Imports StrDbSchema
Imports StrExtensiones
Imports StrLib
Imports StrTrazabilidad.StrT.Doc
Imports StrTrazabilidad.ClNucleo
Imports DevExpress.XtraEditors
Imports StrTrazabilidad.ClTrazabilidad_ST
Imports System.Windows.Forms
Imports DevExpress.XtraGrid.Columns

Namespace StrTrazabilidad
Partial Public Class XF_Escandallo
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Funciones Locales"

    ''' <summary>
    ''' Returns a condition with no leading connector, suitable right after WHERE or AND; on an
    ''' exception it shows the error and returns an empty string. Info is rebuilt from scratch on
    ''' every call, with one line per filled-in control.
    ''' </summary>
    Private Function DimeFiltro(ByVal tabla As String, ByVal Tipo_MP_PT As String, Optional ByRef Info$ = "") As String
        Try

            If tabla = "" Then tabla = "P"

            Dim Filtro As String = ""

            ' The "Fecha creación" header appears only when the check box is ticked and at least
            ' one date bound is set; the date column choice it describes is applied only in PT
            ' mode.
            If ChUsarFechaDeCreacionProducto.Checked And (GrFecha.FechaDesde <> "" Or GrFecha.FechaHasta <> "") Then
                Info = "Fecha creación" & vbCrLf
            Else
                Info = ""
            End If
            If GrFecha.FechaDesde <> "" Then
                Info = Info & "Desde " & GrFecha.FechaDesde
            End If
            If GrFecha.FechaHasta <> "" Then
                Info = Info & vbCrLf & "Hasta " & GrFecha.FechaHasta
            End If
            If CoTipoEscandallo.Text = "Reagrupacion" Then Info = Info & vbCrLf & "Reagrupación " & TReagrupacion.Text
            If TLote.Text <> "" Then Info = Info & vbCrLf & "Lote " & TLote.Text
            If TLote2.Text <> "" Then Info = Info & vbCrLf & "Lote2 " & TLote2.Text
            If TParte.Text <> "" Then Info = Info & vbCrLf & "Parte " & TParte.Text
            If TSeriePr.Text <> "" Then Info = Info & vbCrLf & "Serie " & TSeriePr.Text
            If TPartida.Text <> "" Then Info = Info & vbCrLf & "Partida " & TPartida.Text
            If TDespiece.Text <> "" Then Info = Info & vbCrLf & "Despiece " & TDespiece.Text
            If TOperario.Text <> "" Then Info = Info & vbCrLf & "Operario " & TOperario.Text
            If TCrotal.Text <> "" Then Info = Info & vbCrLf & "Crotal " & TCrotal.Text
            If TIdOrigen.Text <> "" Then Info = Info & vbCrLf & "IdOrigen " & TIdOrigen.Text
            Select Case Tipo_MP_PT
                Case "MP"
                    If TArticuloMP.Text <> "" Then Info = Info & vbCrLf & "Artic.MP " & TArticuloMP.Text
                    ' The MP date column comes from configuration and falls back to FECHA_ENTRADA
                    ' when the parameter is empty.
                    Dim CampoFechaDMP$ = _ST.Core.ParametroConfiguracion("EscandCampoFechaMP")
                    If CampoFechaDMP = "" Then CampoFechaDMP = "FECHA_ENTRADA"
                    ' Substring(5) drops the first five characters of the date condition so the
                    ' filter starts with the condition itself. With no dates, the IS NOT NULL
                    ' fallback keeps the filter non-empty, so every later piece can be appended
                    ' with its own leading AND.
                    Filtro = _Sesion.db.SQL.CondicionFechas(tabla & "." & CampoFechaDMP, GrFecha.FechaDesde, GrFecha.FechaHasta, True, False)
                    If Filtro = "" Then
                        Filtro = tabla & ".FECHA_ENTRADA IS NOT NULL"
                    Else
                        Filtro = Filtro.Substring(5)
                    End If
                    ' MERMAS rows are always excluded in MP mode.
                    Filtro &= " AND " & tabla & ".COD_ARTICULO<>'MERMAS'"
                    ' In MP mode the PT article box filters the final article only when ChArtFinal
                    ' is ticked; in PT mode the same box is always applied, through the COALESCE
                    ' further down.
                    If ChArtFinal.Checked And TArticuloPT.Text <> "" Then
                        Filtro &= _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "CodArticuloFinal", TArticuloPT.Text, False, False, ";")
                    End If
                    ' Only "Recepcion" adds a condition, and it also accepts rows whose Origen is
                    ' null; the other origins add nothing.
                    Select Case DorraLor.ClXtraEditors.ComboBoxEdit.Valor(CoOrigenMP)
                        Case "Recepcion"
                            Filtro = Filtro & " AND (" & tabla & ".Origen IS NULL OR " & tabla & ".Origen='Recepcion') "
                            Exit Select

                        Case "Transformacion"
                        Case "Reagrupacion"
                        Case "Almacen"
                        Case Else

                    End Select
                    Dim dato = DorraLor.ClXtraEditors.ComboBoxEdit.Valor(CoOrigenMPDetalle)
                    ' Single quotes are doubled so the combo value stays a single SQL string
                    ' literal.
                    If dato <> "" Then Filtro = Filtro & " AND " & tabla & ".OrigenDetalle='" & Replace(dato, "'", "''") & "'"

                    Dim Destino$ = CoTipoEscandallo.Text
                    If Destino <> "" Then Filtro = Filtro & " AND " & tabla & ".Destino='" & Replace(Destino, "'", "''") & "'"

                    dato = DorraLor.ClXtraEditors.ComboBoxEdit.Valor(CoDestinoMPDetalle)
                    ' When the type is "Reagrupacion", the reagrupacion text replaces the
                    ' destination detail combo, which the SelectedIndexChanged handler hides when
                    ' index 1 is selected.
                    If Destino = "Reagrupacion" Then dato = TReagrupacion.Text
                    If dato <> "" Then Filtro = Filtro & " AND " & tabla & ".DestinoDetalle='" & Replace(dato, "'", "''") & "'"

                    ' In MP mode the shared text boxes are matched against the destination-side
                    ' columns, while in PT mode they are matched against the origin-side ones.
                    ' Each result is appended directly after the existing condition, using ";" as
                    ' the separator for multiple values.
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "LoteDestino", TLote.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "ParteDestino", TParte.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "Lote2Destino", TLote2.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "SeriePrDestino", TSeriePr.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "LineaProdDestino", TLinea.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "OpDestino", TOprod.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "OtDestino", TOt.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "TipoTrDes", TTipoTr.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "ProcesoDes", TProceso.Text, False, False, ";")

                    ' Each ";"-separated id adds its own AND group matching either ID or
                    ' ID_INICIAL, and blank pieces are skipped. For example, "12;;15" yields two
                    ' groups: one for 12 and one for 15.
                    If TIdOrigen.Text <> "" Then
                        Dim numerosIn$ = TIdOrigen.Text.Trim
                        Dim arrNumeros() As String = numerosIn.Split(";"c)
                        For Each n As String In arrNumeros
                            If n.Trim <> "" Then Filtro = Filtro & " AND (" & tabla & ".ID=" & _Sesion.db.SQL.PonComillas(n) & " OR " & tabla & ".ID_INICIAL=" & _Sesion.db.SQL.PonComillas(n) & ")"
                        Next
                    End If

                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "Cod_Articulo", TArticuloMP.Text, False, False, ";")

                Case "PT"
                    If TArticuloPT.Text <> "" Then Info = Info & vbCrLf & "Artic.PT " & TArticuloPT.Text

                    ' In PT mode the date range applies to FechaCrea when the creation-date box is
                    ' ticked, and to Fecha_Prod otherwise.
                    If ChUsarFechaDeCreacionProducto.Checked Then
                        Filtro = _Sesion.db.SQL.CondicionFechas(tabla & ".FechaCrea", GrFecha.FechaDesde, GrFecha.FechaHasta, True, False)
                    Else
                        Filtro = _Sesion.db.SQL.CondicionFechas(tabla & ".Fecha_Prod", GrFecha.FechaDesde, GrFecha.FechaHasta, True, False)
                    End If
                    If TPuestoPT.Text <> "" Then
                        ' Matches records whose ID starts with the puesto text, via a LIKE prefix
                        ' pattern. Its Info text is added on the same line rather than a new one.
                        Filtro = Filtro & " AND P.ID LIKE " & (TPuestoPT.Text & "%").SQL_EntreComillas("'")
                        Info = Info & "    Puesto=" & TPuestoPT.Text
                    End If
                    ' If no date bound is set but a puesto is, Filtro starts with the puesto
                    ' condition's own " AND ", and the five-character strip removes that instead.
                    If Filtro = "" Then
                        Filtro = tabla & ".Fecha_Prod IS NOT NULL"
                    Else
                        Filtro = Filtro.Substring(5)
                    End If

                    ' The escandallo type is matched against Origen here, whereas MP mode matches
                    ' it against Destino.
                    Dim Origen$ = CoTipoEscandallo.Text
                    If Origen <> "" Then Filtro = Filtro & " AND " & tabla & ".Origen='" & Replace(Origen, "'", "''") & "'"

                    If TTipoRegistroPT.Text <> "" Then
                        Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "TipoRegistro", TTipoRegistroPT.Text, False, False, ";")
                    End If

                    Dim dato = DorraLor.ClXtraEditors.ComboBoxEdit.Valor(CoOrigenPTDetalle)
                    If Origen = "Reagrupacion" Then dato = TReagrupacion.Text
                    If dato <> "" Then Filtro = Filtro & " AND " & tabla & ".OrigenDetalle='" & Replace(dato, "'", "''") & "'"

                    Dim Destino$ = DorraLor.ClXtraEditors.ComboBoxEdit.Valor(CoDestinoPT)
                    If Destino <> "" Then
                        ' "En" selects rows with no Destino, and two values map to literal
                        ' destinations. Any other value is prefixed with "PE-"; for example, "X"
                        ' becomes Destino='PE-X'.
                        Select Case Destino
                            Case "Transformacion"
                                Filtro = Filtro & " AND " & tabla & ".Destino='Transformacion'"
                            Case "Reagrupacion"
                                Filtro = Filtro & " AND " & tabla & ".Destino='Reagrupacion'"
                            Case "En"
                                Filtro = Filtro & " AND " & tabla & ".Destino IS NULL"
                            Case Else
                                Filtro = Filtro & " AND " & tabla & ".Destino='PE-" & Replace(Destino, "'", "''") & "'"
                        End Select
                    End If

                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "LoteOrigen", TLote.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "ParteOrigen", TParte.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "Lote2Origen", TLote2.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "SeriePrOrigen", TSeriePr.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "LineaProduccion", TLinea.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "OpOrigen", TOprod.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "OtOrigen", TOt.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "TipoTrOri", TTipoTr.Text, False, False, ";")
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "ProcesoOri", TProceso.Text, False, False, ";")
                    ' In PT mode the id box is matched only against ID_INICIAL, not ID.
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "ID_INICIAL", TIdOrigen.Text, False, False, ";")
                    ' An empty alias is passed so the whole COALESCE expression is used as the
                    ' column. It matches the origin's final article, falling back to the row's own
                    ' article when that is null.
                    Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo("", "COALESCE(" & tabla & ".CodArtFinalOri," & tabla & ".Cod_Articulo)", TArticuloPT.Text, False, False, ";")
            End Select

            ' These conditions apply in both modes.
            Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "Despiece", TDespiece.Text, False, False, ";")
            Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "Crotal", TCrotal.Text, False, False, ";")
            Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "COD_PERSONAL", TOperario.Text, False, False, ";")

            ' A null Provisional is treated as 0, so such rows count as definitive.
            If ChMostrarSoloDefinitivos.Checked Then Filtro = Filtro & " AND COALESCE(" & tabla & ".Provisional,0)=0"
            If ChSoloLoteMayorCero.Checked Then Filtro = Filtro & " AND " & tabla & ".Lote>0"

            If ChSoloPesoDistintoCero.Checked Then Filtro = Filtro & " AND " & tabla & ".PESO_BRUTO<>0"

            Filtro = Filtro & _Sesion.db.SQL.DimeFiltroSucesivo(tabla, "PartidaT", TPartida.Text, False, False, ";")

            ' Fallback always-true condition, so callers can append the result after WHERE or AND
            ' without checking for emptiness.
            If Filtro = "" Then Filtro = "0<1"
            DimeFiltro = Filtro

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Index 1 shows the reagrupacion text box and hides the MP destination detail combo; every
    ''' other index reverses this. Exceptions are swallowed.
    ''' </summary>
    Private Sub CoTipoEscandallo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CoTipoEscandallo.SelectedIndexChanged
        Try
            Select Case CoTipoEscandallo.SelectedIndex
                Case 1
                    LReagrupacion.Visible = True
                    TReagrupacion.Visible = True
                    CoDestinoMPDetalle.Visible = False
                    LDestinoMP.Visible = False
                Case Else
                    LReagrupacion.Visible = False
                    TReagrupacion.Visible = False
                    CoDestinoMPDetalle.Visible = True
                    LDestinoMP.Visible = True
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BTrazabilidad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BTrazabilidad.Click
        ' Opens the traceability screen with the raw control values rather than a condition from
        ' DimeFiltro.
        StrT.Datos.Produccion.PantallaTrazabilidad(ParentForm, GrFecha.FechaDesde, GrFecha.FechaHasta, TLote.Text, TLote2.Text, TSeriePr.Text, TIdOrigen.Text, TCrotal.Text, TPartida.Text, TParte.Text, TDespiece.Text, TOperario.Text)
    End Sub


    ''' <summary>
    ''' Lists transformed records using an MP-mode filter on alias P, and passes the date range and
    ''' lot boxes along as separate arguments.
    ''' </summary>
    Private Function VerDetalleMP() As Boolean
        Try
            Dim Filtro = DimeFiltro("P", "MP")
            StrT.Doc.Elementos.PantallaLista(ParentForm, FElementosLista.tiposRegistros.Transformado, Filtro, False, "", "", "", "", "", GrFecha.FechaDesde, GrFecha.FechaHasta, "", TLote.Text, "", TLote2.Text, 0, "", TSeriePr.Text, "", TParte.Text, 0, 0, "", "", TIdOrigen.Text)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' The date range goes to the production-date arguments when the creation-date box is ticked,
    ''' and to the entry-date arguments otherwise, mirroring the column DimeFiltro chose.
    ''' </summary>
    Private Function VerDetallePT() As Boolean
        Try
            Dim Filtro = DimeFiltro("P", "PT")
            Dim FechaDesdeProd$ = "", FechaHastaProd$ = "", FechaDesdeEntr$ = "", FechaHastaEntr$ = ""
            If ChUsarFechaDeCreacionProducto.Checked Then
                FechaDesdeProd = GrFecha.FechaDesde
                FechaHastaProd = GrFecha.FechaHasta
            Else
                FechaDesdeEntr = GrFecha.FechaDesde
                FechaHastaEntr = GrFecha.FechaHasta
            End If
            StrT.Doc.Elementos.PantallaLista(ParentForm, FElementosLista.tiposRegistros.Producido, Filtro, False, "", "", "", FechaDesdeEntr, FechaHastaEntr, "", "", TLote.Text, "", TLote2.Text, "", 0, TSeriePr.Text, "", TParte.Text, "", 0, 0, FechaDesdeProd, FechaHastaProd, TIdOrigen.Text)
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

#End Region
    Private Sub LinkMateriaPrima_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkMateriaPrima.Click
        VerDetalleMP()
    End Sub

    Private Sub LinkProducto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LinkProducto.Click
        VerDetallePT()
    End Sub

    ''' <summary>
    ''' Copies each order line's euro price into PrecioVenta. When ChRelacionarMP_PT is ticked, the
    ''' MP-mode filter is built on alias MP, and the join on P.ID_INICIAL=MP.ID updates the P rows
    ''' whose initial raw material passes that filter.
    ''' </summary>
    Private Sub BBI_PrecioPtRealVenta_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_PrecioPtRealVenta.ItemClick
        Try
            Dim Filtro$
            If ChRelacionarMP_PT.Checked Then
                Filtro = DimeFiltro("MP", "MP")
            Else
                Filtro = DimeFiltro("P", "PT")
            End If
            ' UPDATE P names the FROM alias, so the target is the table returned by DimeTabla.
            Dim sqlUpdate = " UPDATE P "
            sqlUpdate &= " Set PrecioVenta=L.PRECIO_EUR"
            sqlUpdate &= " FROM " & DimeTabla() & " P "
            If ChRelacionarMP_PT.Checked Then sqlUpdate &= " JOIN " & DimeTabla() & " AS MP ON P.ID_INICIAL=MP.ID"

            sqlUpdate &= " JOIN TB_ELEM_PEDIDO L"
            ' Lines are matched by order code and line number. The WHERE clause keeps rows with an
            ' order, a positive line and a non-zero price, so existing prices are never
            ' overwritten with zero.
            sqlUpdate &= " On L.COD_PEDIDO=P.COD_PEDIDO_VENTA"
            sqlUpdate &= " And L.SIGES_NMLINEA=P.LIN_PEDIDO"
            sqlUpdate &= " WHERE P.COD_PEDIDO_VENTA Is Not NULL"
            sqlUpdate &= " And P.LIN_PEDIDO > 0"
            sqlUpdate &= " And COALESCE(L.PRECIO_EUR,0) <> 0"
            If Filtro <> "" Then sqlUpdate &= " And " & Filtro

            ' The count of affected rows returned by EjecutarSql is shown to the user.
            Dim regAfectados = _Sesion.db.EjecutarSql(sqlUpdate, False)
            MsgBox(regAfectados.ToString & " registros afectados")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the MP destination detail into the PT origin detail, so that both sides of the same
    ''' transformation are filtered with one value.
    ''' </summary>
    Private Sub CoDestinoMPDetalle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoDestinoMPDetalle.SelectedIndexChanged
        Try
            CoOrigenPTDetalle.EditValue = CoDestinoMPDetalle.EditValue
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The check box shows or hides both extra filter groups together.
    ''' </summary>
    Private Sub ChVerMasFiltros_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerMasFiltros.CheckedChanged
        Try
            Dim marcado = ChVerMasFiltros.Checked
            GrFiltroMP.Visible = marcado
            GrFiltroPT.Visible = marcado
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Empties both grid lists when the form closes, if the MP grid was created; any error is
    ''' ignored.
    ''' </summary>
    Private Sub XF_Escandallo_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            If Not _strGridMP Is Nothing Then
                _strGridMP.VaciarLista()
                _strGridPT.VaciarLista()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills PrecioVenta from an article price column, but only where it is still null or zero.
    ''' With ChRelacionarMP_PT ticked, the rows are selected through their initial raw material, as
    ''' in the real-price update.
    ''' </summary>
    Private Sub BBI_AsignarPrecioVentaProvisional_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_AsignarPrecioVentaProvisional.ItemClick
        Try

            Dim Filtro$
            If ChRelacionarMP_PT.Checked Then
                Filtro = DimeFiltro("MP", "MP")
            Else
                Filtro = DimeFiltro("P", "PT")
            End If
            ' The price column is configurable, defaulting to A.PRECIO_MIN_VENTA. An unqualified
            ' name is prefixed with the ARTICULOS alias; for example, "PVP" becomes "A.PVP".
            Dim CampoPrecioVenta$ = _ST.Core.ParametroConfiguracion("EscCampoArtPrecVenta")
            If CampoPrecioVenta = "" Then CampoPrecioVenta = "A.PRECIO_MIN_VENTA"
            If InStr(CampoPrecioVenta, ".") = 0 Then CampoPrecioVenta = "A." & CampoPrecioVenta
            Dim sqlUpdate = "UPDATE P "
            sqlUpdate &= " Set PrecioVenta=" & CampoPrecioVenta
            sqlUpdate &= " FROM " & DimeTabla() & " P "

            If ChRelacionarMP_PT.Checked Then sqlUpdate &= " JOIN " & DimeTabla() & " AS MP ON P.ID_INICIAL=MP.ID"

            sqlUpdate &= " JOIN ARTICULOS A"
            sqlUpdate &= " ON A.COD_ARTICULO=P.COD_ARTICULO"
            ' NULLIF(...,0) IS NULL matches both null and zero, so existing non-zero prices are
            ' kept. The article's price must also be non-zero.
            sqlUpdate &= " WHERE NULLIF(P.PRECIOVENTA,0) IS NULL"
            sqlUpdate &= " And COALESCE(" & CampoPrecioVenta & ",0) <> 0"
            If Filtro <> "" Then sqlUpdate &= " And " & Filtro

            Dim regAfectados = _Sesion.db.EjecutarSql(sqlUpdate, False)

            MsgBox(regAfectados.ToString & " registros afectados")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub


    ''' <summary>
    ''' Sets the per-kg transformation cost from a configurable article column, defaulting to
    ''' A.PRECIO_COSTE_TRANSF, using the MP-mode filter on alias P.
    ''' </summary>
    Private Sub BBI_AsignarPrecioPrevistoTransformacion_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_AsignarPrecioPrevistoTransformacion.ItemClick
        Try
            Dim Filtro$ = DimeFiltro("P", "MP")
            Dim CampoPrecioVenta$ = _ST.Core.ParametroConfiguracion("EscCampoArtPrecTrans")
            If CampoPrecioVenta = "" Then CampoPrecioVenta = "A.PRECIO_COSTE_TRANSF"
            If InStr(CampoPrecioVenta, ".") = 0 Then CampoPrecioVenta = "A." & CampoPrecioVenta
            Dim sqlUpdate = "UPDATE P "
            sqlUpdate &= " Set COSTE_DESH_KG=" & CampoPrecioVenta
            sqlUpdate &= " FROM " & DimeTabla() & " P "

            sqlUpdate &= " JOIN ARTICULOS A"
            sqlUpdate &= " ON A.COD_ARTICULO=P.COD_ARTICULO"
            ' As with the provisional sale price, only rows whose cost is null or zero are filled,
            ' and only from a non-zero article value.
            sqlUpdate &= " WHERE NULLIF(P.COSTE_DESH_KG,0) IS NULL"
            sqlUpdate &= " And COALESCE(" & CampoPrecioVenta & ",0) <> 0"
            If Filtro <> "" Then sqlUpdate &= " And " & Filtro

            Dim regAfectados = _Sesion.db.EjecutarSql(sqlUpdate, False)

            MsgBox(regAfectados.ToString & " registros afectados")
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

End Class
End Namespace
