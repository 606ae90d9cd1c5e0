' Merges several selected sales delivery notes into one new note, and exports selected notes to a
' file. The merge tags each selected header's ANULADO_POR column with a per-workstation marker,
' and that marker is the only link between the later steps. Those steps are: checking the headers,
' writing the new header, summing the tagged lines by article and price, repointing ELEM_RECEPCION
' rows, closing the new note, cancelling the sources and renumbering the new lines. Steps must run
' in that order because every filter after the tagging relies on the marker still being present.
' The export handler sends the selection either note by note or as one semicolon-joined list,
' depending on a configuration parameter.
Imports SL
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports StrTrazabilidad.StrT
Imports CalriRia.__Core
Imports StrExtensiones


Namespace StrTrazabilidad
Partial Public Class FAlbVLista
    Inherits System.Windows.Forms.Form


    Private Sub AgruparMenuItem_Click(sender As Object, e As EventArgs) Handles AgruparAlbaranesMenuItem.Click
        Try
            Dim Sql As String, CodTerAgrup As String = ""
            Dim CodCentroAgrup As String = "--", CodPedAgrup As String, CodEjeAlbAgrup As String = ""
            Dim CodLinAlbAgrup As Integer
            Dim Dv As String = ""
            Dim Descuento As Double = 0
            Dim F1 As DateTime, F2 As DateTime
            ' Fixed prefix plus _ST.Core.Puesto; every later query that needs "the notes being
            ' grouped" filters on ANULADO_POR equal to this value.
            Dim UsuarioAgrup As String = "AGRUP-" & _ST.Core.Puesto
            Dim nReg As Integer = 0
            Dim nRegL As Integer = 0
            Dim Pds As String() = Nothing

            Dim Fp As Boolean
            Dim Fa As Date
            Dim iRet As Integer

            Dim CodPedidoAgrupado As String
            Dim CodTerServAgrup As String = ""
            Dim RefPedClienAgrup As String = ""

            Cursor.Current = Cursors.WaitCursor
            ' Clears this marker from any earlier run so that only the current selection is picked
            ' up by the tag-based filters further down.
            _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET ANULADO_POR=NULL WHERE ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(UsuarioAgrup), False)

            Dim RegimenIva As String = ""
            ' Selected COD_PEDIDO values; empty entries are skipped here and again when the
            ' sources are cancelled at the end.
            Pds = StrTrazabilidad.StrT.Datos.Grid.Seleccion(_StrGrid)
            For Each Pd As String In Pds
                If Pd <> "" Then
                    ' Only headers with no FECHA_ANULACION are tagged; a zero result from this
                    ' update falls to the Else branch, which stops the whole merge with the
                    ' generic error.
                    If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(UsuarioAgrup) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(Pd) & " AND FECHA_ANULACION IS NULL", False) <> 0 Then
                        nReg += 1
                        ' Column positions used below: 0 customer, 1 close date, 2 cancel date, 3
                        ' centre, 4 order date, 5 delivery date, 6 VAT regime, 7 third-party type,
                        ' 8 currency, 9 header discount, 11 invoice, 12 customer order reference,
                        ' 13 conformation date, 14 action type defaulting to 'V'.
                        Sql = "SELECT COD_TERCERO,FECHA_CIERRE,FECHA_ANULACION,COD_CENTRO,FECHA_PEDIDO,FECHA_ENTREGA,RegIva,TIPO_TERCERO,DIVISA,DESCUENTO,CH_CONFORMADO,COD_FACTURA,REF_PED_CLIENTE,FE_CONFORMACION"
                        Sql = Sql & ",COALESCE(TIPO_ACCION,'V')"
                        Sql = Sql & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab
                        Sql = Sql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(Pd)
                        Dim Filas As Object() = _Sesion.Db.DimeValorCampos(Sql)
                        If Filas IsNot Nothing Then
                            ' The customer reference survives only if every note shares it; for
                            ' example "R1", "R1", "R2" leaves it empty after the third note.
                            If nReg = 1 Then
                                RefPedClienAgrup = Filas(12).ToString
                            Else
                                If RefPedClienAgrup <> Filas(12).ToString Then
                                    RefPedClienAgrup = ""
                                End If
                            End If
                            ' Any failed check leaves the method; markers already written stay
                            ' until the reset at the start of the next run.
                            If Filas(11).ToString <> "" Then
                                Cursor.Current = Cursors.Default
                                MsgBox("No se pueden agrupar albaranes facturados")
                                Exit Sub
                            End If
                            If IsDate(Filas(2)) Then
                                Cursor.Current = Cursors.Default
                                MsgBox("No se pueden agrupar albaranes anulados")
                                Exit Sub
                            End If
                            If Not IsDate(Filas(1)) Then
                                Cursor.Current = Cursors.Default
                                MsgBox("Los albaranes deben estar preparados y cerrados")
                                Exit Sub
                            End If
                            If IsDate(Filas(13)) Then
                                Cursor.Current = Cursors.Default
                                MsgBox("Los albaranes no pueden estar conformados")
                                Exit Sub
                            End If
                            If Filas(14).ToString <> "V" Then
                                Cursor.Current = Cursors.Default
                                MsgBox("Esta opción sólo es válida para albaranes de venta" & vbCrLf & "(No vale para depositos)")
                                Exit Sub
                            End If
                            ' The first tagged note sets the reference values in the Else branch;
                            ' every later note must match its VAT regime, third-party type,
                            ' currency and discount exactly.
                            If nReg > 1 Then
                                If CodTerAgrup <> Filas(0).ToString Then
                                    ' Fp makes the different-customer question appear once; the
                                    ' typed code replaces CodTerAgrup, so later notes are compared
                                    ' against it and a mismatch is accepted silently.
                                    If Not Fp Then
                                        If MsgBox("Los albaranes son de distintos clientes. ¿Desea continuar?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                            CodTerAgrup = InputBox("Código del cliente final", , CodTerAgrup)
                                            If CodTerAgrup = "" Then
                                                Cursor.Current = Cursors.Default
                                                Exit Sub
                                            End If
                                            Fp = True ' Si vuelve a entrar, no pregunto
                                        Else
                                            Cursor.Current = Cursors.Default
                                            Exit Sub
                                        End If
                                    End If
                                End If
                                If Filas(6).ToString <> RegimenIva Then
                                    Cursor.Current = Cursors.Default
                                    MsgBox("Las regímenes de iva deben ser iguales")
                                    Exit Sub
                                End If
                                If Filas(7).ToString <> CodTerServAgrup Then
                                    Cursor.Current = Cursors.Default
                                    MsgBox("El tipo de tercero debe ser el mismo")
                                    Exit Sub
                                End If
                                If Filas(8).ToString <> Dv Then
                                    Cursor.Current = Cursors.Default
                                    MsgBox("La divisa debe ser la misma")
                                    Exit Sub
                                End If
                                If _Sesion.Db.A_Double(Filas(9)) <> Descuento Then
                                    Cursor.Current = Cursors.Default
                                    MsgBox("El descuento de la cabecera del albarán debe ser el mismo")
                                    Exit Sub
                                End If
                            Else
                                CodTerAgrup = Filas(0).ToString
                                RegimenIva = Filas(6).ToString
                                CodTerServAgrup = Filas(7).ToString
                                Dv = Filas(8).ToString
                                Descuento = _Sesion.Db.A_Double(Filas(9))
                                ' DBNull dates leave F1/F2 unset; they are only defaults for the
                                ' date prompts after the loop.
                                If Not IsDBNull(Filas(4)) Then F1 = Filas(4) ' Fecha pedido cabecera
                                If Not IsDBNull(Filas(5)) Then F2 = Filas(5) ' Fecha entrega cabecera
                            End If
                            ' "--" marks the centre as not yet read. The first note's centre is
                            ' taken, a NULL centre forces "", and "_" forces "_". For example, C1,
                            ' NULL, C2 gives "C1", then "", and stays "".
                            If CodCentroAgrup = "--" Then
                                CodCentroAgrup = Filas(3).ToString
                            End If
                            If IsDBNull(Filas(3)) Then
                                CodCentroAgrup = ""
                            Else
                                If Filas(3).ToString = "_" Then
                                    CodCentroAgrup = "_"
                                End If
                            End If
                        End If
                    Else
                        Cursor.Current = Cursors.Default
                        MsgBox("ERROR AL AGRUPAR")
                        Exit Sub
                    End If
                End If
            Next
            Cursor.Current = Cursors.Default
            ' Needs at least two notes that were actually tagged, not merely selected.
            If nReg <= 1 Then
                MsgBox("Debe seleccionar más de dos albaranes")
                Exit Sub
            End If
            If MsgBox("¿Está seguro de que desea agrupar los " & nReg & " albaranes seleccionados?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                SW.Util.DarMensaje("Cancelado")
                Exit Sub
            End If
            ' DateValue throws on empty or invalid text, for example a cancelled prompt, which
            ' ends in the Catch handler before anything except the markers has been written.
            F1 = DateValue(InputBox("Fecha de pedido", , F1))
            F2 = DateValue(InputBox("Fecha de entrega", , F2))
            Fa = DateValue(InputBox("Fecha de albarán", , Format(_ST.Core.Fecha, "d")))
            ' From here nReg counts written lines instead of tagged headers.
            nReg = 0
            CodCentroAgrup = InputBox("Código del centro para el albarán unificado:", , CodCentroAgrup)
            With _ST.Core.Empresa.Docs.AlbV
                ' Returns the new COD_PEDIDO; an empty result is handled as a header failure in
                ' the Else branch of the following If.
                CodPedAgrup = .GrabarCabecera("V", CodTerAgrup, CodCentroAgrup, F1, F2, CodTerServAgrup, Dv, RegimenIva,
                                0, False, "Agrupación", "", "", "", False, RefPedClienAgrup, Descuento, "", False,
                                "", "", "", "", "", "", "", "", "", "", False, "", "", "", "", "",
                                "", "", False, "", False)
            End With
            CodPedidoAgrupado = CodPedAgrup
            If CodPedAgrup <> "" Then
                ' Una vez grabada la cabecera con la agrupación metemos las líneas
                ' Leo las líneas de cada albarán en una tabla, las sumo por código de artículo
                ' y luego hago un grabar linea por cada una.
                Dim Filtro As String = "C.ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(UsuarioAgrup) & " AND L.COD_ARTICULO NOT LIKE 'TAS%'"
                ' Runs on the same tagged lines before they are read, so the PRECIO values grouped
                ' below are those left after this call.
                Doc.AlbV.ReasignarPrecioVentaDetalle_C(Filtro)
                ' One row per article and price across all tagged notes, with lines whose article
                ' starts with TAS excluded. For example, article X at 2.5 with 10 and 5 units in
                ' two notes gives one row of 15 units, while X at 3.0 gives a separate row.
                Sql = "SELECT L.COD_ARTICULO,SUM(L.UD_REAL),SUM(L.KG_REAL),L.PRECIO"
                Sql = Sql & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L"
                Sql = Sql & " JOIN " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C ON L.COD_PEDIDO=C.COD_PEDIDO"
                Sql = Sql & " WHERE " & Filtro
                ' Sin el centro del albarán, ya que en caso de que estén separados los albaranes
                ' con centro se vuelven a unificar
                Sql = Sql & " GROUP BY L.COD_ARTICULO,L.PRECIO "
                Sql = Sql & " ORDER BY L.COD_ARTICULO "

                Dim Dt As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                If Dt Is Nothing OrElse Dt.Rows.Count = 0 Then
                    ' No hay líneas
                Else
                    iRet = 0
                    For Each Fila As DataRow In Dt.Rows
                        iRet += 1
                        Dim CodArticulo As String = Fila(0).ToString
                        Dim Unidades As Decimal = _Sesion.Db.A_Decimal(Fila(1))
                        Dim Kgs As Double = _Sesion.Db.A_Double(Fila(2))
                        Dim Precio As Double = _Sesion.Db.A_Double(Fila(3))

                        With _ST.Core.Empresa.Docs.AlbV

                            Dim UdBulto As Decimal = 0
                            Dim KgBulto As Double = 0

                            ' Packing values are passed as zero, and the summed units and kilos
                            ' are passed both as the real and as the second quantity pair.
                            If .GrabarLinea(CodPedAgrup, F2, CodArticulo, CodTerAgrup, CodCentroAgrup,
                                            CodTerServAgrup, RegimenIva, UdBulto, KgBulto, Precio, Unidades, Kgs, Unidades, Kgs,
                                            "AGRUP", "", "", False, iRet, "", "") Then

                                nReg += 1
                            Else
                                ' On failure the new lines and header are deleted. The source notes have
                                ' not been cancelled yet and keep their tag, and no reception element
                                ' has been repointed yet.
                                _Sesion.Db.EjecutarSql("DELETE FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedAgrup), False)
                                _Sesion.Db.EjecutarSql("DELETE FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedAgrup), False)
                                MsgBox("Error al grabar línea")
                                Exit Sub
                            End If
                        End With
                    Next
                    ' Each reception element whose sales line is on a tagged note, with the same
                    ' article and a price within 0.000001, is pointed at the new note and that new
                    ' line number.
                    iRet = 0
                    For Each Fila As DataRow In Dt.Rows
                        iRet += 1
                        Dim CodArticulo As String = Fila(0).ToString
                        Dim Precio As Double = _Sesion.Db.A_Double(Fila(3))
                        Sql = "UPDATE ELEM_RECEPCION SET"
                        Sql = Sql & " COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(CodPedAgrup)
                        Sql = Sql & ",LIN_PEDIDO=" & iRet.ToString
                        Sql = Sql & " FROM ELEM_RECEPCION E"
                        Sql = Sql & " JOIN " & _ST.Core.Empresa.Docs.TablaAlbVCab & " C ON C.COD_PEDIDO=E.COD_PEDIDO_VENTA"
                        Sql = Sql & " JOIN " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L ON C.COD_PEDIDO=L.COD_PEDIDO AND E.LIN_PEDIDO=L.SIGES_NMLINEA"
                        Sql = Sql & " WHERE C.ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(UsuarioAgrup)
                        Sql = Sql & " AND L.COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                        ' The price comes back as Double, so it is compared with a tolerance
                        ' instead of equality.
                        Sql = Sql & " AND ABS(L.PRECIO-" & _Sesion.Db.SQL.A_Numero(Precio) & ")<0.000001"
                        _Sesion.Db.EjecutarSql(Sql, False)
                    Next
                End If
                ' CodEjeAlbAgrup and CodLinAlbAgrup have no assignment other than their initial
                ' values except through this call, which is where the final message gets them.
                If Not _ST.Core.Empresa.Docs.AlbV.Cerrar(CodPedAgrup, Fa, False, CodEjeAlbAgrup, CodLinAlbAgrup, False, False) Then
                    _Sesion.Db.EjecutarSql("DELETE FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedAgrup), False)
                    MsgBox("Error al cerrar el albarán")
                    Exit Sub
                End If
            Else
                MsgBox("Error al grabar la cabecera")
                Exit Sub
            End If
            ' The sources are cancelled only after the new note has been closed, and each source
            ' is marked with the new code in AGRUPADO.
            For Each Pd As String In Pds
                If Pd <> "" Then
                    ' Anulo los albaranes agrupados
                    If Not Doc.AlbV.Anular(Pd, "Agrupación " & CodPedidoAgrupado, False, "S") Then
                        MsgBox("Error al anular el pedido " & Pd)
                        Exit Sub
                    End If
                    Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET AGRUPADO=" & _Sesion.Db.SQL.PonComillas(CodPedidoAgrupado) & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(Pd)
                    _Sesion.Db.EjecutarSql(Sql, False)
                    ' ELEM_RECEPCION
                    Sql = "UPDATE ELEM_RECEPCION SET COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(CodPedidoAgrupado) & ",LIN_PEDIDO=0 WHERE COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(Pd)
                    ' Reception elements still pointing at a source, such as those on TAS lines or
                    ' unmatched prices, move to the new note with LIN_PEDIDO 0, which the
                    ' renumbering below leaves untouched.
                    _Sesion.Db.EjecutarSql(Sql, False)
                End If
            Next
            MsgBox("Generado albarán " & CodEjeAlbAgrup & "-" & CodLinAlbAgrup & vbCrLf & "CodPedido: " & CodPedidoAgrupado)
            ' Renumerar las líneas del albarán unificado
            ' según su orden de agrupación y líneas repetidas
            Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET SIGES_NMLINEA=SIGES_NMLINEA+10000"
            Sql = Sql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedidoAgrupado)
            _Sesion.Db.EjecutarSql(Sql, False)
            Sql = "UPDATE ELEM_RECEPCION SET LIN_PEDIDO=LIN_PEDIDO+10000"
            Sql = Sql & " WHERE COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(CodPedidoAgrupado) & " AND LIN_PEDIDO<>0"
            _Sesion.Db.EjecutarSql(Sql, False)
            Sql = "SELECT COALESCE(A.ORDEN_AGRUPACION,L.SIGES_NMLINEA),L.SIGES_NMLINEA"
            Sql = Sql & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L LEFT JOIN TB_DESCRIP_ARTICULOS A"
            Sql = Sql & " ON A.COD_ARTICULO=L.COD_ARTICULO AND A.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(CodTerAgrup)
            Sql = Sql & " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedidoAgrupado)
            Sql = Sql & " ORDER BY COALESCE(A.ORDEN_AGRUPACION,L.SIGES_NMLINEA),L.SIGES_NMLINEA"
            Dim DtLin As DataTable = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
            If DtLin Is Nothing OrElse DtLin.Rows.Count = 0 Then

            Else
                nRegL = 0
                For Each fila As DataRow In DtLin.Rows
                    ' Renumero
                    nRegL += 1
                    Dim Ln As Integer = _Sesion.Db.A_Integer(fila(1))
                    ' After the shift, Ln is at least 10000, so in practice every row is
                    ' renumbered.
                    If nRegL <> Ln Then
                        ' Reordeno
                        Dim Where = "COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(CodPedidoAgrupado)
                        Where = Where & " AND (SIGES_NMLINEA=" & Ln & " OR SIGES_NMLINEA=" & (Ln + 1000) & ")"
                        Sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET SIGES_NMLINEA=" & nRegL & " WHERE " & Where
                        _Sesion.Db.EjecutarSql(Sql, False)
                        ' Moves the reception elements tied to the old shifted number to the new
                        ' number in the same step as their line.
                        Sql = "UPDATE ELEM_RECEPCION SET LIN_PEDIDO=" & nRegL & " WHERE COD_PEDIDO_VENTA=" & _Sesion.Db.SQL.PonComillas(CodPedidoAgrupado) & " AND LIN_PEDIDO=" & Ln
                        _Sesion.Db.EjecutarSql(Sql, False)
                    End If
                Next
            End If
        Catch ex As Exception
            ' Database changes made before the exception are not undone here.
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

    Private Sub SeleccionExportarAArchivoMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SeleccionExportarAArchivoMenuItem.Click
        Try
            ' The check uses the grid's selected-row count, while the loops below use the codes
            ' returned by Datos.Grid.Seleccion and skip empty ones.
            If _StrGrid.GridV.SelectedRowsCount = 0 Then
                MsgBox("NO HAY NINGUN PEDIDO SELECCIONADO")
                Exit Sub
            End If
            ' When true, each note is exported in its own call; when false, all codes go in one
            ' call.
            Dim Unoauno As Boolean = _ST.Core.ParametroConfiguracion("AlbVExpArchivoUnoUno").A_Boolean
            Dim CsvAlbs As String = ""
            Dim ArchiCreado As String = ""

            If Unoauno Then
                For Each _albv As String In StrT.Datos.Grid.Seleccion(_StrGrid)
                    If _albv <> "" Then
                        Doc.AlbV.ExportarAArchivo(_albv, ArchiCreado)
                    End If
                Next
            Else
                For Each _albv As String In StrT.Datos.Grid.Seleccion(_StrGrid)
                    If _albv <> "" Then
                        ' Joins non-empty codes with ";"; for example "P1", "", "P2" gives
                        ' "P1;P2".
                        If CsvAlbs <> "" Then CsvAlbs &= ";"
                        CsvAlbs &= _albv
                    End If
                Next
                ' No call is made if every selected code was empty.
                If CsvAlbs <> "" Then
                    Doc.AlbV.ExportarAArchivo(CsvAlbs, "")
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Sub

End Class
End Namespace
