' Menu handlers for a sales order and delivery note list form, centred on merging the orders
' selected in the grid into one new order. The merge tags each selected header by writing a
' per-workstation marker into ANULADO_POR. It then checks every tagged header and asks the user
' for the client, dates and centre. It writes a new header plus lines summed from every header
' carrying the marker, optionally cancels the originals, stamps them with AGRUPADO, and renumbers
' the new lines. The other handlers act on the current order from DimeCodPedidoActual or on the
' grid selection: they open the client record, clone an order, generate service delivery notes,
' import EDI receiving confirmations and open EDI screens.
Imports DorraLor
Imports DorraLor.XtraGridManager
Imports StrExtensiones
Imports CalriRia.__Core.__Empresa
Imports StrTrazabilidad.StrT
Imports StrTrazabilidad.StrT.Datos

Namespace StrTrazabilidad
Partial Public Class FAlbVLista
      Inherits System.Windows.Forms.Form

      Private Sub AgruparPedidosMenuItem_Click(sender As Object, e As EventArgs) Handles AgruparPedidosMenuItem.Click
            Try
                  Dim n As Integer
                  Dim cod_cliente As String
                  Dim tipo_Terc As String
                  Dim divisa As String
                  Dim agencia As String
                  Dim descuento As Double
                  Dim cod_pedido_cliente As String
                  Dim ref_pedido_cliente As String
                  Dim cod_centro As String
                  Dim fecha_pedido As Date
                  Dim fecha_entrega As Date
                  Dim regIva As String
                  Dim cliente_heredado As Boolean
                  Dim cod_pedidoS As String()
                  Dim obs As String
                  Dim terc_int As String
                  Dim sql As String

                  cod_cliente = ""
                  tipo_Terc = ""
                  divisa = ""
                  agencia = ""
                  cod_pedido_cliente = ""
                  cod_centro = "--"
                  ' The marker depends only on the workstation, so repeated merges from one
                  ' workstation reuse the same value in ANULADO_POR.
                  ref_pedido_cliente = "AGRUP-" & ModGlobal._ST.Core.Puesto

                  Windows.Forms.Cursor.Current = Cursors.WaitCursor
                  ' Clears the marker left on headers by an earlier run from this workstation, so
                  ' the line query only picks up orders tagged in this run.
                  _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab & " SET ANULADO_POR=NULL WHERE ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(ref_pedido_cliente), False)

                  terc_int = ""
                  regIva = ""
                  obs = ""

                  cod_pedidoS = StrTrazabilidad.StrT.Datos.Grid.Seleccion(_StrGrid)
                  For Each cod_pedido As String In cod_pedidoS

                        If cod_pedido = "" Then
                              Continue For
                        End If
                        ' Collects the selected codes, one per line, for the new header's
                        ' observation text "Agrupación" & obs.
                        obs = obs & vbCrLf & cod_pedido

                        ' Tagging happens before the header is read and checked. An update
                        ' touching zero rows means no header has that code, and the whole merge
                        ' stops. Headers already tagged keep the marker until the next run clears
                        ' it.
                        If _Sesion.Db.EjecutarSql("UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab &
                                                  " SET ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(ref_pedido_cliente) &
                                                  " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(cod_pedido), False) = 0 Then

                              Windows.Forms.Cursor.Current = Cursors.Default
                              MsgBox("ERROR AL AGRUPAR")
                              Return

                        End If
                        n += 1

                        ' Result indexes used below: 0 client, 1 closing date, 2 cancellation
                        ' date, 3 centre, 4 order date, 5 delivery date, 6 RegIva, 7 third-party
                        ' type, 8 DIVISA, 9 discount, 11 invoice, 12 client order reference, 13
                        ' conformation date, 14 action type, 15 internal third party, 16 AGRUPADO.
                        sql = "SELECT COD_TERCERO,FECHA_CIERRE,FECHA_ANULACION,COD_CENTRO,FECHA_PEDIDO,FECHA_ENTREGA,RegIva,TIPO_TERCERO,DIVISA,DESCUENTO,CH_CONFORMADO,COD_FACTURA,REF_PED_CLIENTE,FE_CONFORMACION"
                        sql = sql & ",COALESCE(TIPO_ACCION,'V'),TERCERO_INTERNO,AGRUPADO"
                        sql = sql & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab
                        sql = sql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(cod_pedido)

                        Dim v As Object() = _Sesion.Db.DimeValorCampos(sql)
                        If v Is Nothing Then Continue For


                        ' The client order reference survives only if every order shares it. For
                        ' example, "A","A" gives "A", while "A","B","A" gives "" and stays blank.
                        If (n = 1) Then
                              cod_pedido_cliente = v(12).ToString
                        Else
                              If (cod_pedido_cliente <> v(12).ToString) Then
                                    cod_pedido_cliente = ""
                              End If
                        End If

                        terc_int = v(15).ToString

                        Dim agrupado As String = v(16).ToString
                        ' An order already merged, or invoiced, cancelled, closed or conformed,
                        ' blocks the whole merge.
                        If agrupado <> "" Then
                              MsgBox("El pedido '" & cod_pedido & "' ya estaba incluido en una agrupación anterior." & vbCrLf & agrupado)
                              Return
                        End If
                        If (v(11).ToString <> "") Then
                              Windows.Forms.Cursor.Current = Cursors.Default
                              MsgBox("No se pueden agrupar albaranes facturados")
                              Return
                        End If

                        If IsDate(v(2)) Then
                              Windows.Forms.Cursor.Current = Cursors.Default
                              MsgBox("No se pueden agrupar albaranes anulados")
                              Return
                        End If

                        If IsDate(v(1)) Then
                              Windows.Forms.Cursor.Current = Cursors.Default
                              MsgBox("No se pueden agrupar pedidos preparados")
                              Return
                        End If

                        If IsDate(v(13)) Then
                              Windows.Forms.Cursor.Current = Cursors.Default
                              MsgBox("Los albaranes no pueden estar conformados")
                              Return
                        End If

                        ' COALESCE makes a missing action type count as "V", so only rows with
                        ' another explicit type are rejected.
                        If v(14).ToString <> "V" Then
                              Windows.Forms.Cursor.Current = Cursors.Default
                              MsgBox("Esta opción sólo es válida para albaranes de venta" & vbCrLf &
                                        "(No vale para depositos)")
                              Return
                        End If

                        If (n > 1) Then
                              If cod_cliente <> v(0).ToString Then
                                    If (cliente_heredado = False) Then
                                          If MsgBox("Los albaranes son de distintos clientes. ¿Desea continuar?", vbYesNo) = vbYes Then
                                                If terc_int <> "" Then
                                                      cod_cliente = terc_int
                                                End If
                                                cod_cliente = InputBox("Código del cliente final", , cod_cliente)
                                                If (cod_cliente = "") Then
                                                      Windows.Forms.Cursor.Current = Cursors.Default
                                                      Return
                                                End If
                                                cliente_heredado = True
                                          Else
                                                Windows.Forms.Cursor.Current = Cursors.Default
                                                Return
                                          End If
                                    End If
                              End If
                        Else
                              ' Header defaults (IVA regime, type, agency, discount, dates) come
                              ' only from the first order.
                              cod_cliente = v(0).ToString
                              regIva = v(6).ToString
                              tipo_Terc = v(7).ToString
                              agencia = v(8).ToString
                              descuento = _Sesion.Db.A_Double(v(9))

                              If IsDBNull(v(4)) = False Then fecha_pedido = v(4)
                              If IsDBNull(v(5)) = False Then fecha_entrega = v(5)
                        End If
                        ' The first order's centre is the default. A null centre on any order sets
                        ' "", and "_" on any order sets "_". For example, "C1","C2" keeps "C1",
                        ' while "C1",null gives "".
                        If cod_centro = "--" Then
                              cod_centro = v(3).ToString
                        End If
                        If IsDBNull(v(3)) Then
                              cod_centro = ""
                        Else
                              If (v(3).ToString = "_") Then
                                    cod_centro = "_"
                              End If
                        End If

                  Next
                  Windows.Forms.Cursor.Current = Cursors.Default

                  ' @@@@@@ Crear cabecera


                  Select Case n

                        ' n here is the number of orders tagged in the first loop. Zero means
                        ' nothing valid was selected.
                        Case Is > 1
                              If MsgBox("¿Está seguro de que desea agrupar los " & n & " pedidos seleccionados?", vbYesNo) = vbYes Then
                              Else
                                    SW.Util.DarMensaje("Cancelado")
                                    Return
                              End If

                        Case Is = 1
                              If MsgBox("Sólo ha seleccionado un pedido. ¿Desea continuar?", vbYesNo) = vbNo Then
                                    Return
                              End If

                        Case Else

                              MsgBox("Seleccione los pedidos a agrupar")
                              Return

                  End Select

                  ' DateValue throws on empty or non-date input, including a cancelled InputBox.
                  ' The outer Catch then reports it, and no header has been created yet.
                  fecha_pedido = DateValue(InputBox("Fecha de pedido", , fecha_pedido))
                  fecha_entrega = DateValue(InputBox("Fecha de entrega", , fecha_entrega))

                  If (cliente_heredado = False) Then
                        ' The client existence check runs only when the client was not already
                        ' chosen in the mismatch prompt.
                        cod_cliente = InputBox("Código del cliente", , cod_cliente)
                        If (cod_cliente = "") Then
                              Return
                        End If

                        If StrTrazabilidad.StrT.Datos.Terceros.Existe(cod_cliente) = False Then
                              MsgBox("No existe el cliente: " & cod_cliente)
                              Return
                        End If
                  End If

                  ' n is reused from here to count saved lines.
                  n = 0
                  cod_centro = InputBox("Código del centro para el pedido unificado:", , cod_centro)


                  terc_int = _ST.Core.ParametroConfiguracion("PedVAgrupTerceroInt")

                  Dim cod_pedido1 As String
                  Dim idNewPedV As Boolean
                  Dim ped2 As String

                  cod_pedido1 = _ST.Core.Empresa.Docs.AlbV.GrabarCabecera("V", cod_cliente, cod_centro, fecha_pedido, fecha_entrega,
                                                                            tipo_Terc, agencia, regIva, 0, False, "Agrupación" & obs, "", "", "", False,
                                                                            cod_pedido_cliente, descuento, "", False, "", "", "", "", "", "", "", "", "", "",
                                                                            False, "", "", "", "", terc_int, "", "", False, "", False)

                  ped2 = cod_pedido1

                  ' Configuration controls the line query. Ignoring prices writes every line at
                  ' price 0 and stops price splitting groups. The second flag keeps only lines
                  ' with Estado 'C'. A positive length adds a truncated description that is both
                  ' selected and grouped on.
                  Dim ignorarPrecios As Boolean = _ST.Core.ParametroConfiguracion("PedVAgrupIgnorarPrec").A_Boolean
                  Dim agruparSoloCong As Boolean = _ST.Core.ParametroConfiguracion("PedVAgruparSoloCong").A_Boolean
                  Dim longDescrip As Integer = _ST.Core.ParametroConfiguracion("PedVAgruparLongDesc").A_Integer
                  Dim longDescrip_SQL_OK As String = ""
                  If longDescrip > 0 Then longDescrip_SQL_OK = ",LEFT(L.DESCRIPCION," & longDescrip.ToString & ")"

                  Dim selPrecio As String
                  If ignorarPrecios Then
                        selPrecio = "0 PRECIO"
                  Else
                        selPrecio = "L.PRECIO"
                  End If
                  If cod_pedido1 = "" Then
                        MsgBox("Error al grabar la cabecera")
                        Return
                  Else

                        ' Sums units and weight per article and state, plus per price unless
                        ' prices are ignored, across all tagged orders. For example, article X,
                        ' state A, price 2 with 3 and 5 units becomes one line of 8 units; at
                        ' prices 2 and 3 it stays two lines.
                        sql = "SELECT L.COD_ARTICULO,SUM(L.UDS),SUM(L.PESO), " & selPrecio
                        sql = sql & ",L.Estado"
                        sql = sql & longDescrip_SQL_OK
                        sql = sql & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L," & _ST.Core.Empresa.Docs.TablaAlbVCab & " C "
                        sql = sql & " WHERE L.COD_PEDIDO=C.COD_PEDIDO AND C.ANULADO_POR=" & _Sesion.Db.SQL.PonComillas(ref_pedido_cliente)
                        If agruparSoloCong Then
                              sql = sql & " AND L.Estado='C'"
                        End If
                        ' A configured fragment is appended as raw SQL to filter source lines
                        ' further.
                        Dim cond As String = _ST.Core.ParametroConfiguracion("PedVAgruparCondiLin")
                        If cond <> "" Then
                              sql = sql & " AND " & cond
                        End If
                        sql = sql & " GROUP BY L.COD_ARTICULO,L.Estado"
                        If ignorarPrecios Then
                        Else
                              sql = sql & ",L.PRECIO"
                        End If
                        sql = sql & longDescrip_SQL_OK
                        sql = sql & " ORDER BY L.COD_ARTICULO,L.Estado "

                        Dim dt As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                        If (dt Is Nothing) OrElse (dt.Rows.Count = 0) Then
                        Else

                              Dim n_linea As Integer = 0
                              For Each row As DataRow In dt.Rows

                                    n_linea = n_linea + 1
                                    Dim cod_art As String = row(0).ToString
                                    Dim estadoLin As String = row(4).ToString
                                    Dim longDescrip_DatoOK As String = ""
                                    If longDescrip_SQL_OK <> "" Then
                                          ' Column 5 exists only when the truncated description
                                          ' was selected.
                                          longDescrip_DatoOK = row(5).ToString
                                    End If


                                    ' A zero result means the line was not saved.
                                    If (_ST.Core.Empresa.Docs.AlbV.GrabarLinea(cod_pedido1, fecha_entrega, cod_art, cod_cliente,
                                        cod_centro, tipo_Terc, regIva,
                                        _Sesion.Db.A_Integer(row(1)), _Sesion.Db.A_Double(row(2)), _Sesion.Db.A_Double(row(3)), 0,
                                        0, 0, 0,
                                        "AGRUP", longDescrip_DatoOK, "", False, n_linea, estadoLin, "")) = 0 Then

                                          ' When a line fails to save, the lines and header of the new
                                          ' order are removed before returning.
                                          _Sesion.Db.EjecutarSql("DELETE FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(cod_pedido1), False)
                                          ' The header is deleted after its lines, leaving no
                                          ' partial order behind. The source orders keep their
                                          ' marker.
                                          _Sesion.Db.EjecutarSql("DELETE FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(cod_pedido1), False)
                                          MsgBox("Error al grabar línea")
                                          Return
                                    Else
                                          n += 1
                                    End If

                              Next
                        End If

                        ' The new order is finalized only after all lines saved, or when the query
                        ' returned no lines.
                        _ST.Core.Empresa.Docs.AlbV.FinalizarNuevo_PedV(cod_pedido1)

                  End If

                  idNewPedV = False

                  ' When configuration disables cancelling, the user is not asked and originals
                  ' stay active.
                  If _ST.Core.ParametroConfiguracion("PedVNoAnularPedAgrup").A_Boolean Then
                        idNewPedV = False
                  Else
                        If MsgBox("¿Desea anular los anteriores pedidos?", vbYesNo) = vbYes Then idNewPedV = True
                  End If


                  For Each cod_pedido As String In cod_pedidoS
                        If cod_pedido = "" Then
                              Continue For
                        End If


                        If idNewPedV Then
                              ' A failed cancellation stops the loop, so orders after it are
                              ' neither cancelled nor stamped.
                              If StrTrazabilidad.StrT.Doc.AlbV.Anular(cod_pedido, "Agrupación " & ped2, False, "S") = False Then
                                    MsgBox("Error al anular el pedido " & cod_pedido)
                                    Return
                              End If
                        End If

                        sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVCab
                        sql = sql & " SET AGRUPADO=" & _Sesion.Db.SQL.PonComillas(ped2)
                        sql = sql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(cod_pedido)
                        _Sesion.Db.EjecutarSql(sql, False)

                  Next

                  MsgBox("Generado CodPedido: " & ped2)
                  ' Shifting every line number by 10000 moves existing numbers out of the 1…N
                  ' range being reassigned, so a rewritten line does not collide with one not yet
                  ' processed.
                  sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET SIGES_NMLINEA=SIGES_NMLINEA+10000"
                  sql = sql & " WHERE COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(ped2)
                  _Sesion.Db.EjecutarSql(sql, False)

                  ' Orders lines by the client's ORDEN_AGRUPACION for each article, falling back
                  ' to the shifted line number. Lines without a client-specific order therefore
                  ' follow their original sequence.
                  sql = "SELECT COALESCE(A.ORDEN_AGRUPACION,L.SIGES_NMLINEA),L.SIGES_NMLINEA"
                  sql = sql & " FROM " & _ST.Core.Empresa.Docs.TablaAlbVLin & " L LEFT JOIN TB_DESCRIP_ARTICULOS A"
                  sql = sql & " ON A.COD_ARTICULO=L.COD_ARTICULO AND A.COD_TERCERO=" & _Sesion.Db.SQL.PonComillas(cod_cliente)
                  sql = sql & " WHERE L.COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(ped2)
                  sql = sql & " ORDER BY COALESCE(A.ORDEN_AGRUPACION,L.SIGES_NMLINEA),L.SIGES_NMLINEA"

                  Dim dtL As DataTable = _Sesion.Db.DataTable(sql, Nothing, "Table", False)
                  If (dtL Is Nothing) OrElse (dtL.Rows.Count = 0) Then
                  Else

                        Dim n_linea As Integer = 0
                        For Each row As DataRow In dtL.Rows

                              n_linea = n_linea + 1
                              Dim valor_ord As Integer = _Sesion.Db.A_Integer(row(1))
                              If n_linea = valor_ord Then
                              Else
                                    Dim cond As String = "COD_PEDIDO=" & _Sesion.Db.SQL.PonComillas(ped2)
                                    cond = cond & " AND (SIGES_NMLINEA=" & valor_ord & " OR SIGES_NMLINEA=" & valor_ord + 1000 & ")"
                                    sql = "UPDATE " & _ST.Core.Empresa.Docs.TablaAlbVLin & " SET SIGES_NMLINEA=" & n_linea
                                    sql = sql & " WHERE " & cond
                                    _Sesion.Db.EjecutarSql(sql, False)
                              End If
                        Next
                  End If

            Catch ex As Exception
                  SW.Util.MostrarError(ex, "")
            End Try
      End Sub

      ''' <summary>
      ''' Shared by two menu items. It opens the client record of the current order, and does
      ''' nothing when there is no current order or no client.
      ''' </summary>
      Private Sub MostrarFichaClienteMenuItem_Click(sender As Object, e As EventArgs) Handles MostrarFichaClienteMenuItem.Click, ActualMostrarClienteMenuItem.Click
            Try
                  Dim cod_pedido As String = DimeCodPedidoActual(True)
                  If cod_pedido <> "" Then
                        Dim cod_cliente As String = _ST.Core.Empresa.Docs.AlbV.DimeTercero(cod_pedido, "", "", "", "")
                        If cod_cliente <> "" Then
                              StrT.Datos.Terceros.PantallaEditar(cod_cliente)
                        End If
                  End If
            Catch ex As Exception
                  SW.Util.MostrarError(ex, "")
            End Try
      End Sub

      Private Sub ImportarMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarMenuItem.Click
      End Sub

      Public Sub New()

            ' Llamada necesaria para el diseñador.
            InitializeComponent()

            ' Posición. Mira si hay algun dato salvado en el registro de Windows
            SW.Form.Posicion.generarEventosMantenerPosicion(Me)
            ' Agrega opciones al system menu
            SW.Form.AmpliarSystemMenu(Me)

      End Sub

      ''' <summary>
      ''' Opens the clone dialog for the current order and reloads the list only when the dialog
      ''' returns OK.
      ''' </summary>
      Private Sub ClonarDocMenuItem_Click(sender As Object, e As EventArgs) Handles ClonarDocMenuItem.Click
            Try
                  Dim cod_pedido As String = DimeCodPedidoActual(True)
                  If cod_pedido <> "" Then
                        Dim t As New FAlbVClonar(cod_pedido, False)
                        If t.ShowDialog() = DialogResult.OK Then
                              RellenaLV()
                        End If
                  End If
            Catch ex As Exception
                  SW.Util.MostrarError(ex, "")
            End Try
      End Sub

      ''' <summary>
      ''' Generates a service delivery note from the current order and opens the preparation screen
      ''' for the returned code. An empty code means nothing was generated.
      ''' </summary>
      Private Sub TSM_ActualGenerarAlbServicios_Click(sender As Object, e As EventArgs) Handles TSM_ActualGenerarAlbServicios.Click
            Try
                  Dim cod_pedido As String = DimeCodPedidoActual(True)
                  If cod_pedido <> "" Then
                        Dim cod As String = StrTrazabilidad.StrT.Doc.AlbV.GenerarAlbaranServicios(cod_pedido)
                        If cod <> "" Then
                              _ST.Core.Empresa.Docs.AlbV.WinPantallaPreparar(cod, Nothing)
                        End If
                  End If
            Catch ex As Exception
                  SW.Util.MostrarError(ex, "")
            End Try
      End Sub

      ''' <summary>
      ''' Batch version over the grid selection that counts successes and empty results. An
      ''' exception ends the loop early and shows the error instead of the summary.
      ''' </summary>
      Private Sub SelGenerarAlbMaquilaMenuItem_Click(sender As Object, e As EventArgs) Handles SelGenerarAlbMaquilaMenuItem.Click
            Dim n As Integer
            Dim nKo As Integer
            Try
                  Dim sel As String()
                  Dim cod As String
                  Dim msg As String

                  sel = StrTrazabilidad.StrT.Datos.Grid.Seleccion(_StrGrid)
                  For Each cod_pedido As String In sel
                        If cod_pedido <> "" Then
                              cod = StrTrazabilidad.StrT.Doc.AlbV.GenerarAlbaranServicios(cod_pedido)
                              If cod <> "" Then
                                    n += 1
                              Else
                                    nKo += 1
                              End If
                        End If
                  Next
                  msg = n & " albaranes generados"
                  If nKo > 0 Then
                        msg = msg & vbCrLf & "Fallos:" & nKo
                  End If
                  MsgBox(msg)

            Catch ex As Exception
                  SW.Util.MostrarError(ex, "")
            End Try
      End Sub

      ''' <summary>
      ''' Imports EDI receiving confirmations. On failure it opens the configured log file in
      ''' Notepad, but only if that file exists.
      ''' </summary>
      Private Sub ImportarRecadvMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarRecadvMenuItem.Click
            Try
                  If StrTrazabilidad.StrT.Doc.Edi.ImportarConfirmacionRecepcionEdi(Nothing) Then
                        SW.Util.DarMensaje("OK")
                  Else
                        MsgBox("Hubo problemas importando los REDADV.")

                        Dim logPath As String = _ST.Core.ParametroConfiguracion("Edicom_RecAdvLogFile")
                        If System.IO.File.Exists(logPath) Then
                              SW.App.AbrirBlocNotas(logPath, False, -1)
                        End If
                  End If
            Catch ex As Exception
                  SW.Util.MostrarError(ex, "")
            End Try
      End Sub

      ''' <summary>
      ''' Opens the EDI receiving-advice header screen with this form's parent as owner and no
      ''' filter.
      ''' </summary>
      Private Sub RecAdvCabecerasMenuItem_Click(sender As Object, e As EventArgs) Handles RecAdvCabecerasMenuItem.Click
            _ST.Core.Empresa.EDI.RecAdvCab.WinPantallaMaestro(Me.ParentForm, "")
      End Sub

      ''' <summary>
      ''' Same as above, for the receiving-advice lines screen.
      ''' </summary>
      Private Sub EdiLineasRecAdvMenuItem_Click(sender As Object, e As EventArgs) Handles EdiLineasRecAdvMenuItem.Click
            _ST.Core.Empresa.EDI.RecAdvLin.WinPantallaMaestro(Me.ParentForm, "")
      End Sub

      Private Sub ImportarAlbSGIMenuItem_Click(sender As Object, e As EventArgs) Handles ImportarAlbSGIMenuItem.Click
            StrTrazabilidad.StrT.Doc.AlbV.ImportarDeSGI()
      End Sub
End Class
End Namespace
