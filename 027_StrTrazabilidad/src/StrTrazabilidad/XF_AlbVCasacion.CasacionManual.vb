' Links imported EDI RECADV receipts by hand to customer delivery notes from either STR or SGI,
' chosen by _casarSGI, and moves those notes between match states. Selecting header rows in a grid
' fills the matching detail grid, and the buttons change states through CambiarEstadoSeleccion,
' which sends each selected row to CambiarEstado. In SGI the state is CNF_ORDERS.CO_SENT_HOST. In
' STR it is TB_PEDIDOS.IdCasacion, and the match number sits in ORDEN_RUTA. The Dime* functions
' count references or sum quantities in either system for a SQL condition built by the caller.
' Most actions finish by calling RellenaLista to reload the grids.
Imports CalriRia.__Core.__Empresa.__Docs.__AlbVLin
Imports CalriRia.__Core.__Empresa.__Maestros
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DorraLor
Imports CalriRia.__Core.__Empresa.__Docs.__AlbV
Imports CalriRia
Imports CalriRia.__Core.__Empresa.__Maestros.Trazas.__Articulo
Imports StrExtensiones

Namespace StrTrazabilidad
Partial Public Class XF_AlbVCasacion
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' While ChIncluirEnvases is unchecked, ChIncluirEnvases_CheckedChanged keeps this box hidden.
    ''' </summary>
    Friend WithEvents ChSoloEnvasesEdi As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChIncluirEnvases As DevExpress.XtraEditors.CheckEdit

    Private _gridCabPteCasar As XtraGridManager 'GridManager de albaranes pendientes de casar
    Private _gridLinPteCasar As XtraGridManager 'Grígo de líneas albv pendientes de casar
    Private _gridCabEdi As XtraGridManager 'Grid de albaranes EDI  importados
    Private _gridLinEdi As XtraGridManager 'Grid de líneas de albaranes importados de EDI
    Private _gridCasacion As XtraGridManager '"Grid que hay encima de los tabs de edi y str en el que controlamos qué RECADV casan con qué pedido de STR.
    ''' <summary>
    ''' Set from the CoSgi combo index: 0, 1 or 2. Any other index leaves the previous value in
    ''' place.
    ''' </summary>
    Private _planta As CalriRia.__Core.__SGI.Plantas

    Private _gridCabEdiCasados As XtraGridManager 'Grid que hay en el tab de Casados. Contiene el detalle de los RECADV enlazados con el grid principal.
    Private _gridCabSgiCasados As XtraGridManager 'Grid que hay en el tab de Casados. Muestra el detalle de los albaranes de SGI.
    Private _casarSGI As Boolean 'Indica si estamos casando con albaranes de SGI o STR.

    ''' <summary>
    ''' Counts the distinct RD_ID references in SGI that match condicionSgi, or returns 0 when no
    ''' table comes back. condicionSgi is appended after AND and may use the aliases of the chosen
    ''' branch. Note that CL means CLIENTS in the container branch but CNF_LINES in the other.
    ''' </summary>
    Private Function DimeNumeroReferencias_Sgi(condicionSgi As String, esEnvase As Boolean) As Integer
        Dim SQL As String
        ' Container references come from the per-note pack detail. Only undeleted pack lines
        ' count, on customer notes ('C') with CO_STEP above 0 and a positive RC_VALOR.
        If esEnvase Then
            SQL = " Select "
            SQL += " DISTINCT RD.RD_ID"
            SQL += " From CNF_ORDERS CO                                                                                                 /* tabla albaranes */"
            SQL += " Join ENV_CNF_PACKS ECP ON ECP.CNF_PACKS_PACKLIST_ID = CO.CO_PACKLIST_ID             /* tabla detalle de envases por albarán */"
            SQL += " Left Join REFERENCES_EVDEBEX RD ON ECP.CNF_PACKS_RD_ID = RD.RD_ID                           /* maestro referencias */"
            SQL += " Left Join CLIENTS CL ON ECP.CNF_PACKS_CL_ID = CL.CL_ID                                           /* maestro clientes. */   "
            SQL += " Left Join REF_REL_CARACTERISTICS RRC ON RRC.RRC_RD_ID = ECP.CNF_PACKS_RD_ID And RRC.RRC_RCA_ID = 'LGF'"
            SQL += " WHERE 1 = 1"
            SQL += " And ECP.CNF_PACKS_DELETED <> 1                                       /* líneas de envases no borradas */"
            SQL += " And CO.CO_STEP > 0                                                           /* el step 0 no es un albarán de verdad */                            "
            SQL += " And CO.CO_TYPE = 'C'     /* Albarán de cliente */"
            SQL += " And RC_VALOR > 0 "
            SQL += " AND " & condicionSgi
        Else
            ' Product references come from the order lines. A line counts only if its actual
            ' quantity is not zero, so a line shipped with 0 adds no reference.
            SQL = "Select"
            SQL += " DISTINCT RD.RD_ID"
            SQL += " From CNF_ORDERS CO"
            SQL += " Join CNF_LINES CL ON CO.CO_ID = CL.CL_OR_ID And CO.CO_TYPE = CL.CL_OR_TYPE And CO.CO_STEP = CL.CL_OR_STEP"
            SQL += " Join REFERENCES_EVDEBEX RD ON RD.RD_ID = CL.CL_RD_ID"
            SQL += " Where 1=1 " & " AND " & condicionSgi
            SQL += " AND CL.CL_QTY_ACTUAL<>0"
        End If
        Dim dt As DataTable = db.DataTable(SQL, Nothing, "Table", False)
        If dt IsNot Nothing Then
            Return dt.Rows.Count
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Sums one STR quantity over the orders matching condicionStr. The unit goes back through
    ''' respUnidad, but only when a non-null sum is found. A blank codArticulo drops the article
    ''' filter.
    ''' </summary>
    Private Function DimeCantidad_Str(condicionStr As String, codArticulo As String, esEnvase As Boolean, ByRef respUnidad As String) As Decimal
        Dim SQL As String
        ' Each line adds units when TIPO_PRECIO is 1 and kilos when it is 0. For example, UD_REAL
        ' 10 and KG_REAL 25 add 10*1 + 25*0 = 10 with TIPO_PRECIO 1, and 25 with TIPO_PRECIO 0.
        SQL = "SELECT SUM(L.UD_REAL*L.TIPO_PRECIO + L.KG_REAL*(1-L.TIPO_PRECIO)),MAX(L.TIPO_PRECIO)"
        SQL += " FROM TB_PEDIDOS C"
        SQL += " JOIN TB_ELEM_PEDIDO L ON L.COD_PEDIDO=C.COD_PEDIDO"
        SQL += " JOIN ARTICULOS A ON A.COD_ARTICULO=L.COD_ARTICULO"
        ' Containers are matched through their EDI code in TB_TIPOS_CAJA, not through the STR
        ' article code. This is why the join is added only in this case.
        If esEnvase Then SQL += " LEFT JOIN TB_TIPOS_CAJA TC ON TC.CODIGO=L.COD_ARTICULO"
        SQL += " WHERE " & condicionStr
        If esEnvase Then
            If codArticulo <> "" Then
                SQL += " AND TC.CODIGOEDI=" & db.SQL.PonComillas(codArticulo)
            End If
            SQL += " AND A.EsEnvase=1"
        Else
            If codArticulo <> "" Then
                SQL += " AND L.COD_ARTICULO=" & db.SQL.PonComillas(codArticulo)
            End If
            ' NULLIF turns 0 into NULL, so this keeps articles whose EsEnvase is either 0 or NULL.
            SQL += " AND NULLIF(A.EsEnvase,0) IS NULL"
        End If

        ' All matched lines are summed in one row. MAX(TIPO_PRECIO) decides the unit returned,
        ' so with mixed price types one unit applies to the whole sum.
        Dim dr As DataRow = db.DimeDataRow(SQL)
        If dr IsNot Nothing Then
            ' SUM over no rows returns one row holding NULL, which reaches this check and gives 0
            ' with respUnidad untouched.
            If IsDBNull(dr(0)) Then
                Return 0
            End If
            If esEnvase = False Then
                ' Products report "UN" when the highest TIPO_PRECIO is 1 and "KG" otherwise.
                ' Containers always report "UN".
                If Extensiones.A_Integer_O(dr(1)) = 1 Then
                    respUnidad = "UN"
                Else
                    respUnidad = "KG"
                End If
            Else
                respUnidad = "UN"
            End If

            Return Extensiones.A_Decimal_O(dr(0))
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Works like DimeCantidad_Str but against SGI. For containers, ref is compared with the
    ''' RC_VALOR characteristic. For products, it is compared with CL_RD_ID. A blank ref means no
    ''' filter.
    ''' </summary>
    Private Function DimeCantidad_Sgi(condicionSgi As String, ref As String, esEnvase As Boolean, ByRef respUnidad As String) As Decimal
        Dim SQL As String
        If esEnvase Then
            SQL = " Select "
            SQL += " SUM(ECP.CNF_PACKS_UNITS)"
            SQL += " From CNF_ORDERS CO                                                                                                 /* tabla albaranes */"
            SQL += " Join ENV_CNF_PACKS ECP ON ECP.CNF_PACKS_PACKLIST_ID = CO.CO_PACKLIST_ID             /* tabla detalle de envases por albarán */"
            SQL += " Left Join REFERENCES_EVDEBEX RD ON ECP.CNF_PACKS_RD_ID = RD.RD_ID                           /* maestro referencias */"
            SQL += " Left Join CLIENTS CL ON ECP.CNF_PACKS_CL_ID = CL.CL_ID                                           /* maestro clientes. */   "
            SQL += " Left Join REF_REL_CARACTERISTICS RRC ON RRC.RRC_RD_ID = ECP.CNF_PACKS_RD_ID And RRC.RRC_RCA_ID = 'LGF'"
            SQL += " WHERE 1 = 1"
            SQL += " And ECP.CNF_PACKS_DELETED <> 1                                       /* líneas de envases no borradas */"
            SQL += " And CO.CO_STEP > 0                                                           /* el step 0 no es un albarán de verdad */                            "
            SQL += " And CO.CO_TYPE = 'C'     /* Albarán de cliente */"
            SQL += " And RC_VALOR > 0 "
            SQL += " AND " & condicionSgi
            If ref <> "" Then
                SQL += " AND RRC.RC_VALOR=" & db.SQL.PonComillas(ref)
            End If
        Else
            ' The quantity to match is the tray count when the highest pay unit is 'UN' and the
            ' actual quantity otherwise. For example, trays 40 and actual 12.5 give 40 under 'UN'
            ' and 12.5 under any other unit. The other sums are read but only column 0 is
            ' returned.
            SQL = "Select CASE WHEN MAX(RD.RD_PAY_UNIT) = 'UN' THEN sum(CL.CL_NUM_TRAYS) ELSE SUM(CL.CL_QTY_ACTUAL) END CANTIDAD_A_CASAR"
            SQL += ",sum(CL.CL_NUM_CONT),SUM( CL.CL_NUM_BOXES),SUM( CL.CL_NUM_TRAYS)"
            SQL += ", SUM(CL.CL_QTY_ACTUAL)"
            SQL += ", MAX(RD.RD_PAY_UNIT) PAY_UNIT"
            SQL += " From CNF_ORDERS CO"
            SQL += " Join CNF_LINES CL ON CO.CO_ID = CL.CL_OR_ID And CO.CO_TYPE = CL.CL_OR_TYPE And CO.CO_STEP = CL.CL_OR_STEP"
            SQL += " Join REFERENCES_EVDEBEX RD ON RD.RD_ID = CL.CL_RD_ID"
            SQL += " Where 1=1 " & " AND " & condicionSgi
            If ref <> "" Then
                SQL += " AND CL.CL_RD_ID=" & db.SQL.PonComillas(ref)
            End If
        End If

        Dim dr As DataRow = db.DimeDataRow(SQL)
        If dr IsNot Nothing Then
            If IsDBNull(dr(0)) Then
                Return 0
            End If
            If esEnvase = False Then
                ' respUnidad takes the SGI pay unit as it is stored, so callers may receive values
                ' other than "UN" and "KG".
                Dim payUnit As String = dr("PAY_UNIT").ToString
                respUnidad = payUnit
            Else
                respUnidad = "UN"
            End If

            Return dr.Valor(Of Decimal)(0)
        End If

        Return 0
    End Function

    Private Sub BBI_ImportarRecAdv_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ImportarRecAdv.ItemClick
        ' After the RECADV import, the whole screen is reloaded so the new receipts show up.
        StrT.Doc.Edi.ImportarConfirmacionRecepcionEdi(LInfo)
        RellenaLista()

    End Sub

    Private Sub BBI_ImportarDeSGI_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BBI_ImportarDeSGI.ItemClick
        StrT.Doc.AlbV.ImportarDeSGI()

    End Sub

    'Cargamos el grid de líneas de albvEdi en función de los documentos Padre (cabeceras) que estén seleccionados.
    Private Sub GridView3_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView3.SelectionChanged
        ' The EDI line grid is emptied first, so it stays empty when nothing or no row is
        ' selected.
        Try
            _gridLinEdi.VaciarLista()
            Dim dt1 As DataTable = _gridCabEdi.Seleccion
            If dt1 Is Nothing Then
                LSeleccionadosEdi.Text = "0 seleccionados"
            Else
                Dim numSel As Integer = dt1.Rows.Count
                LSeleccionadosEdi.Text = numSel.ToString & " seleccionados"
                If numSel > 0 Then
                    Dim condPadres As String = ""
                    For Each dr As DataRow In dt1.Rows
                        If condPadres <> "" Then
                            condPadres += " Or "
                        End If
                        ' IdCabecera values are quoted here because the lines table is queried
                        ' with a text comparison. Each selected header adds one OR term.
                        condPadres += "L.IdCabecera=" & _Sesion.Db.SQL.PonComillas(dr.Field(Of String)("IdCabecera"))
                    Next
                    condPadres = "(" & condPadres & ")"
                    RellenaAlbVLinEdi(condPadres)
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
        Exit Sub

    End Sub

    ''' <summary>
    ''' Mirrors GridView3_SelectionChanged for the pending STR/SGI headers. RellenaAlbVLinPteCasar
    ''' takes no argument and runs only when at least one header is selected.
    ''' </summary>
    Private Sub GridView1_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView1.SelectionChanged
        Try
            _gridLinPteCasar.VaciarLista()
            Dim dt1 As DataTable = _gridCabPteCasar.Seleccion
            If dt1 Is Nothing Then
                LSeleccionadosStr.Text = "0 seleccionados"
            Else
                Dim numSel As Integer = dt1.Rows.Count
                LSeleccionadosStr.Text = numSel.ToString & " seleccionados"
                If numSel > 0 Then
                    RellenaAlbVLinPteCasar()
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    Public Enum TiposCasacion As Integer
        STR = 0
        SGI = 1
    End Enum

    ''' <summary>
    ''' Changing plant discards the pending and temporary-matched grid managers before the reload,
    ''' so no rows from the previous plant remain.
    ''' </summary>
    Private Sub CoSgi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CoSgi.SelectedIndexChanged
        Try
            Select Case CoSgi.SelectedIndex
                Case 0
                    _planta = CalriRia.__Core.__SGI.Plantas.Planta
                Case 1
                    _planta = CalriRia.__Core.__SGI.Plantas.Granja
                Case 2
                    _planta = CalriRia.__Core.__SGI.Plantas.Tejeria
                Case Else
                    ' An index outside 0..2 only shows a message. The grids are still cleared and
                    ' reloaded with the plant kept in _planta.
                    MsgBox("Seleccione planta")
            End Select
            If _gridCabPteCasar IsNot Nothing Then
                ' This assumes the pending line grid always exists together with the header grid,
                ' since only the header is tested for Nothing.
                _gridLinPteCasar.VaciarLista()
                _gridCabPteCasar.VaciarLista()
                _gridLinPteCasar = Nothing
                _gridCabPteCasar = Nothing
            End If
            If _gridCabCasadosTemp IsNot Nothing Then
                _gridCabCasadosTemp.VaciarLista()
                _gridCabCasadosTemp = Nothing
            End If
            RellenaLista()
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub
    Private Sub BReAbrir_Click(sender As Object, e As EventArgs) Handles BReAbrir.Click
        ' Reopening moves the selection to state -1. In SGI only notes currently in state -6
        ' change. In STR any note whose IdCasacion is 0 or below changes.
        CambiarEstadoSeleccion(_gridCabPteCasar, -1, -6, False)
    End Sub
    ''' <summary>
    ''' Returns True when the change took effect. Paths that reach End Function without a Return
    ''' give False. The default estadoOrigen of 9999 means "any current state" and is used only by
    ''' the SGI branch.
    ''' </summary>
    Private Function CambiarEstado(estado As Integer, codPedido As String, Optional estadoOrigen As Integer = 9999) As Boolean

        If _casarSGI Then
            ' In SGI the code is a numeric CO_PACKLIST_ID, and CInt raises an error if it is not
            ' numeric.
            Dim coPacklistId As Integer = CInt(codPedido)
            Dim sql As String = "UPDATE CNF_ORDERS Set CO_SENT_HOST=" & estado.ToString
            sql += " WHERE 1=1 "
            If estadoOrigen <> 9999 Then
                sql += "And CO_SENT_HOST=" & estadoOrigen.ToString
            End If
            sql += " And CO_PACKLIST_ID=" & coPacklistId.ToString
            Dim regsAfectados As Integer = db.EjecutarSql(sql, False)

            If regsAfectados <> 0 Then
                Return True
            End If
        Else
            ' State 0 confirms an STR note. Prices are assigned, ORDEN_RUTA is copied into
            ' IdCasacion and the note is conformed. Only the conform result decides the return
            ' value.
            If estado = 0 Then
                StrT.Doc.AlbV.AsignarPrecios(codPedido, Nothing)
                Dim sql As String = "UPDATE TB_PEDIDOS SET IdCasacion=ORDEN_RUTA"
                sql += " WHERE COD_PEDIDO=" & db.SQL.PonComillas(codPedido)
                ' The copy happens only if the note is still unmatched (IdCasacion<=0) and
                ' ORDEN_RUTA holds a match number above 1000. If no row changes, a message appears
                ' but conforming still goes ahead.
                sql += " AND IdCasacion<=0 AND ORDEN_RUTA>1000"
                If db.EjecutarSql(sql, False) <> 0 Then
                Else
                    MsgBox("Error asignando la casación al documento:" & codPedido)
                End If
                If StrT.Doc.AlbV.Conformar(codPedido) Then
                    Return True
                Else
                    MsgBox("Error conformando el albarán (CodPedido=" & codPedido & ")")


                End If
            Else
                Dim sql As String = "UPDATE TB_PEDIDOS SET IdCasacion=" & estado.ToString
                ' Other states are written only over an unmatched note, so a note already matched
                ' (IdCasacion>0) keeps its value and the call returns False.
                sql += " WHERE IdCasacion<=0 AND COD_PEDIDO=" & db.SQL.PonComillas(codPedido)
                If db.EjecutarSql(sql, False) <> 0 Then
                    Return True
                Else
                End If
            End If
        End If

    End Function
    ''' <summary>
    ''' Applies CambiarEstado to every selected row and returns how many changed. It returns 0 when
    ''' nothing is selected, when the user cancels, or when an error occurs. On success it clears
    ''' the selection and reloads.
    ''' </summary>
    Private Function CambiarEstadoSeleccion(grid As DorraLor.XtraGridManager, estado As Integer, estadoOrigen As Integer, Optional pedirConfirmacion As Boolean = False) As Integer
        Try
            Dim dt As DataTable = grid.Seleccion
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MsgBox("Seleccione albaranes a reabrir")
                Return 0
            End If
            If pedirConfirmacion Then
                If MsgBox("¿Está seguro de que desea cambiar de estado " & dt.Rows.Count.ToString & " registros?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    SW.Util.DarMensaje("Cancelado")
                    Return 0
                End If
            End If
            Dim regs As Integer = 0
            For Each dr As DataRow In dt.Rows
                Dim codPedido As String
                If _casarSGI Then
                    ' The key column depends on the system: N_Albaran holds the SGI packlist id,
                    ' and N_Pedido holds the STR order code.
                    codPedido = dr("N_Albaran").ToString
                Else
                    codPedido = dr("N_Pedido").ToString
                End If

                If CambiarEstado(estado, codPedido, estadoOrigen) Then
                    regs += 1
                End If
            Next
            SW.Util.DarMensaje(regs & " registros actualizados")
            grid.GridV.ClearSelection()
            RellenaLista()
            Return regs
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' In SGI, uploading without a match is the state change -6 to 0, asked for with confirmation.
    ''' In STR each selected order goes to MarcarComoCasadoEnStr with match value 1.
    ''' </summary>
    Private Sub BSubirSinCasar_Click(sender As Object, e As EventArgs) Handles BSubirSinCasar.Click
        If _casarSGI Then
            CambiarEstadoSeleccion(_gridCabPteCasar, 0, -6, True)
            Exit Sub
        End If
        Dim dt As DataTable = _gridCabPteCasar.Seleccion
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            MsgBox("Seleccione antes los albaranes")
            Exit Sub
        End If
        Dim regs As Integer = 0
        For Each dr As DataRow In dt.Rows
            ' The STR order code is read from the first column of the grid row, not by name.
            Dim codPedido As String = dr(0).ToString
            Dim condPedidos As String = "C.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedido)


            regs += MarcarComoCasadoEnStr(1, condPedidos)
        Next
        MsgBox(regs & " albaranes subidos sin casar")
        RellenaAlbVCabPteCasar()

    End Sub

    Private Sub BConfirmarCasacion_Click(sender As Object, e As EventArgs) Handles BConfirmarCasacion.Click
        ' Confirming moves temporarily matched notes from -7 to 0. In STR, state 0 also assigns
        ' prices and conforms each note.
        CambiarEstadoSeleccion(_gridCabCasadosTemp, 0, -7, True)
        Exit Sub

    End Sub


    ''' <summary>
    ''' For each selected matched note, the match is undone: the match id is found, RECADV headers
    ''' are unlinked, the SGI link row is deleted or ORDEN_RUTA is reset, and the match record is
    ''' removed. The notes then go back from -7 to -6.
    ''' </summary>
    Private Sub BDesahacerCasacion_Click(sender As Object, e As EventArgs) Handles BDesahacerCasacion.Click
        Try
            Dim dt As DataTable = _gridCabCasadosTemp.Seleccion
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MsgBox("Seleccione albaranes a deshacer")
                Exit Sub
            End If
            If MsgBox("¿Está seguro de que desea cambiar de estado " & dt.Rows.Count.ToString & " registros?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                SW.Util.DarMensaje("Cancelado")
                Exit Sub
            End If
            Dim regs As Integer = 0
            For Each dr As DataRow In dt.Rows
                Dim codPedido As String = dr("N_ALBARAN").ToString

                Dim idCasacion As Integer
                Dim codPedidoSTR As String = ""
                If _casarSGI Then
                    ' In SGI the match id comes from the EDI_CasacionSGI link row of this
                    ' packlist. In STR it is the ORDEN_RUTA stored on the order.
                    idCasacion = _Sesion.Db.DimeValorCampo("Select IdCasacion FROM EDI_CasacionSGI WHERE CO_PACKLIST_ID=" & codPedido.ToString).A_Integer

                Else
                    codPedidoSTR = dr("N_Pedido").ToString
                    idCasacion = StrT.Doc.AlbV.DimeValorCampo(codPedidoSTR, "ORDEN_RUTA").A_Integer
                End If

                'Ponemos a 0 todos los recadv con esta casación. No debe haber ninguno.
                Dim sql As String = "UPDATE EDI_RecadvCab Set IdCasacion=0 WHERE IdCasacion=" & idCasacion.ToString
                _Sesion.Db.EjecutarSql(sql, False)
                If _casarSGI Then
                    ' The SGI link row is removed, and in STR ORDEN_RUTA is reset to 0. Either
                    ' way, a later lookup for this note finds no match id.
                    sql = "DELETE FROM EDI_CasacionSGI WHERE IdCasacion=" & idCasacion.ToString
                    _Sesion.Db.EjecutarSql(sql, False)
                Else
                    sql = "UPDATE TB_PEDIDOS SET ORDEN_RUTA=0 WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(codPedidoSTR)
                    _Sesion.Db.EjecutarSql(sql, False)
                End If
                _ST.Core.Empresa.EDI.Casacion.Borrar(idCasacion)

            Next
            ' The user already confirmed above, so the state change runs without asking again.
            CambiarEstadoSeleccion(_gridCabCasadosTemp, -6, -7, False)

        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try

    End Sub

    ''' <summary>
    ''' Links the selected EDI headers to the selected STR/SGI notes under a new manual match
    ''' record. A single RECADV can instead be discarded, with a reason required, when nothing is
    ''' selected on the other side.
    ''' </summary>
    Private Sub BCasacionManual_Click(sender As Object, e As EventArgs) Handles BCasacionManual.Click
        Try
            ' Every Exit Sub below still runs the Finally block, which restores the cursor and
            ' hides the progress bar.
            Cursor = Cursors.WaitCursor

            Dim planta As String
            If _casarSGI Then
                planta = "SGI"
            Else
                planta = "STR"
            End If

            Dim dtEdi As DataTable = _gridCabEdi.Seleccion
            If dtEdi Is Nothing OrElse dtEdi.Rows.Count = 0 Then
                MsgBox("Seleccione registros a casar en la tabla de EDI")
                Exit Sub
            End If
            Dim numEdi As Integer = 0
            Dim condPadres As String = "("

            For Each dr As DataRow In dtEdi.Rows
                If condPadres <> "(" Then
                    condPadres += " Or "
                End If
                ' IdCabecera is written without quotes here, unlike in GridView3_SelectionChanged,
                ' so this condition expects a numeric column.
                condPadres += "C.IdCabecera=" & dr("IdCabecera").ToString
                numEdi += 1
            Next
            condPadres += ")"
            If numEdi <= 0 Then
                MsgBox("No hay registros")
                Exit Sub
            End If
            Dim codcab As String = ""
            Dim condCabStr As String = ""


            Dim dtStr As DataTable = _gridCabPteCasar.Seleccion
            If dtStr Is Nothing OrElse dtStr.Rows.Count = 0 Then
                ' Discarding is allowed only one RECADV at a time. More than one selected EDI
                ' header with no note selected is refused.
                If numEdi = 1 Then
                    Dim resp As MsgBoxResult = MsgBox("No hay nada seleccionado en la tabla de " & planta & ". ¿Está seguro de que desea descartar este RECADV?", MsgBoxStyle.YesNo)
                    If resp <> MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                    ' The loop repeats until the reason is not empty. Cancelling the input box
                    ' ends the whole process.
                    While codcab = ""
                        If Not SW.Util.StrInputBox("Motivo de descartar el RECADV", codcab, False, False, "", False, False, False, False) Then
                            MsgBox("Proceso cancelado.")
                            Exit Sub
                        End If
                    End While
                Else
                    MsgBox("No hay nada marcado en " & planta & ". Si desea descartar los RECADV, debe hacerlo de uno en uno.")
                    Exit Sub
                End If
            Else
                condCabStr = "("
                For Each dr1 As DataRow In dtStr.Rows
                    If condCabStr <> "(" Then
                        condCabStr += " OR "
                    End If
                    If _casarSGI Then
                        condCabStr += "CO.CO_PACKLIST_ID=" & dr1("N_ALBARAN").ToString
                    Else
                        ' SGI notes are filtered by their numeric packlist id without quotes. STR
                        ' orders are filtered by their quoted code.
                        condCabStr += "C.COD_PEDIDO=" & db.SQL.PonComillas(dr1("N_PEDIDO").ToString)
                    End If
                Next
                condCabStr += ")"
            End If

            Dim fm As New SW.FListaMensajes()
            Dim msg As String = "Casación manual "
            Dim casacionCorrecta As Boolean
            ' A discard skips ComprobarCasacion, because there is no note to compare against, and
            ' is recorded as correct.
            If condCabStr = "" And codcab <> "" Then
                casacionCorrecta = True
                msg += " CANCELAR RECADV"
            Else
                If ComprobarCasacion(condPadres, condCabStr, codcab) Then
                    casacionCorrecta = True
                    msg += " OK"
                Else
                    msg += " KO"
                    ' If codcab holds text after the check, it is listed before the user decides
                    ' whether to match anyway.
                    If codcab <> "" Then
                        fm.NuevaLinea(codcab)
                        fm.ShowDialog()
                    End If
                    If MsgBox("¿Desea casar los albaranes seleccionados?" & vbCrLf & codcab, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                End If
            End If
            Dim msg2 As String = ""
            'Creamos nuevo registro de casación
            Dim camposCas() As String = {"Fecha", "Nombre", "Tipo", "Observacion"}
            ' Tipo "M" marks the record as manual. Observacion stores the discard reason or
            ' whatever codcab holds.
            Dim valoresCas() As Object = {Now, msg, "M", codcab}
            Dim idCasacion As Object = _ST.Core.Empresa.EDI.Casacion.Nuevo(camposCas, valoresCas, Nothing)
            ' If the new match id is not numeric, nothing is marked and msg2 stays empty, so a
            ' blank line is shown.
            If IsNumeric(idCasacion) Then
                Dim idCas As Integer = CInt(idCasacion)
                If MarcarComoCasado(idCas, condPadres, condCabStr) Then
                    msg2 = "-OK  "
                Else
                    msg2 = "Error *******  "
                End If
            End If
            fm.NuevaLinea(msg2)
            Cursor = Cursors.Default
            fm.ShowDialog()

            _gridCabEdi.GridV.ClearSelection()
            _gridCabPteCasar.GridV.ClearSelection()
            RellenaLista()

        Catch ex As Exception
            Cursor = Cursors.Default
            SW.Util.MostrarError(ex, "")
        Finally
            ProgressBarC.Visible = False
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub XtraTabC_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabC.SelectedPageChanged
        RellenaLista()
    End Sub

    ''' <summary>
    ''' Selecting match records fills both tabs that show what is linked, using the same IdCasacion
    ''' condition. The grids are emptied first so an empty selection leaves them blank.
    ''' </summary>
    Private Sub GridView5_SelectionChanged(sender As Object, e As DevExpress.Data.SelectionChangedEventArgs) Handles GridView5.SelectionChanged
        Try
            If _gridCabEdiCasados IsNot Nothing Then
                _gridCabEdiCasados.VaciarLista()
            End If
            If _gridCabSgiCasados IsNot Nothing Then _gridCabSgiCasados.VaciarLista()

            Dim dt As DataTable = _gridCasacion.Seleccion
            If dt Is Nothing Then
                Exit Sub
            End If
            Dim regs As Integer = dt.Rows.Count
            If regs > 0 Then
                Dim condPadres As String = ""
                For Each dr As DataRow In dt.Rows
                    If condPadres <> "" Then
                        condPadres += " Or "
                    End If
                    condPadres += "C.IdCasacion=" & Extensiones.A_Integer_O(dr("IdCasacion")).ToString
                Next
                condPadres = "(" & condPadres & ")"
                RellenaAlbVCabEdiCasados(condPadres)
                RellenaAlbVCabCasados(condPadres)

            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub BEditarAlbaran_Click(sender As Object, e As EventArgs) Handles BEditarAlbaran.Click
        Try
            ' The first column of the current row is the document key passed to the editor. The
            ' pending grid is reloaded after editing.
            Dim drCli As DataRow = _gridCabPteCasar.FilaActual
            If drCli IsNot Nothing Then
                _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(drCli(0).ToString, Nothing)
                RellenaAlbVCabPteCasar()
            End If
        Catch ex2 As Exception
            SW.Util.MostrarError(ex2, "")
        End Try
    End Sub

    Private Sub ChVerConformados_CheckedChanged(sender As Object, e As EventArgs) Handles ChVerConformados.CheckedChanged
        RellenaLista()
    End Sub

    ''' <summary>
    ''' Handles both check boxes. The container-only EDI filter is visible only while containers are
    ''' included, and either change reloads the pending lines.
    ''' </summary>
    Private Sub ChIncluirEnvases_CheckedChanged(sender As Object, e As EventArgs) Handles ChSoloEnvasesEdi.CheckedChanged, ChIncluirEnvases.CheckedChanged
        ChSoloEnvasesEdi.Visible = ChIncluirEnvases.Checked
        RellenaAlbVLinPteCasar()
    End Sub

End Class
End Namespace
